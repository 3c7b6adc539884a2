/*
 * Kinds of drawn control element, as int values from 0 through 10.
 */
namespace ObroVik.Extensions
{
 public enum ADXDrawControlType : int
 {
  None = 0,
  Next = 1,
  Previous = 2,
  CaptionControl = 3,
  Menu = 4,
  Close = 5,
  Minimize = 6,
  Splitter = 7,
  ScrollNext = 8,
  ScrollPrevious = 9,
  Separator = 10,
 }
}
