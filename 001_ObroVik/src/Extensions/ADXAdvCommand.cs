/*
 * Unsigned command codes for registering and unregistering a main-loop handler.
 */
namespace ObroVik.Extensions
{
 internal enum ADXAdvCommand: uint
 {
  RegisterMainLoopHandler = 102,
  UnregisterMainLoopHandler = 103
 }
}
