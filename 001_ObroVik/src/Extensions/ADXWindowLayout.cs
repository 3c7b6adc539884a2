/*
 * Placement codes, one bit each: side values in the low byte, Dock values in the next byte.
 */
namespace ObroVik.Extensions
{
 [System.Runtime.InteropServices.ComVisible(false)]
 internal enum ADXWindowLayout : int
 {
  Left = 0x0001,
  Right = 0x0002,
  Top = 0x0004,
  Bottom = 0x0008,
  Client = 0x0010,
  DockLeft = 0x0100,
  DockRight = 0x0200,
  DockTop = 0x0400,
  DockBottom = 0x0800,

 }
}
