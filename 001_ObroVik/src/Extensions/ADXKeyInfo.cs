/*
 * One key event: modifier flags, key code and value, and its state.
 */
using System.Windows.Forms;

namespace ObroVik.Extensions
{
 internal struct ADXKeyInfo
 {
  public bool Alt;
  public bool Control;
  public bool Shift;
  public Keys KeyCode;
  public int KeyValue;
  public AuditKeyState State;
 }
}
