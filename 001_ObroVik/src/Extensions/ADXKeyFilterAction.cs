namespace ObroVik.Extensions
{
 /// <summary>
 /// The values are distinct bit patterns, not a sequence.
 /// </summary>
 internal enum ADXKeyFilterAction
 {
  /// <summary>
  /// Key sent to host application for processing
  /// </summary>
  SendToHostApplication = 0x0003,
  /// <summary>
  /// Key sent to created managed form for processing
  /// </summary>
  SendToAdxForm = 0x0030,
 }
}
