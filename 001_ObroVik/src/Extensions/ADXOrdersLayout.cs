/*
 * Two int layout codes, 10 and 11, hidden from COM.
 */
using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 [ComVisible(false)]
 internal enum ADXOrdersLayout : int
 {
  olVTotal = 10,
  olHTotal = 11
 }
}
