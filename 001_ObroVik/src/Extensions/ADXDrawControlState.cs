/*
 * States a drawn control can be in, hidden from COM.
 */
using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 [ComVisible(false)]
 public enum ADXDrawControlState
 {
  Up = 0,
  Focused = 1,
  Down = 2,
  Disabled = 3,
  Selected = 4
 }
}
