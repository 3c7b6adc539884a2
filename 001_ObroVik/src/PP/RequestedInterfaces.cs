/*
 * Interface IDs kept as string constants and grouped by host. They must be turned into Guid values
 * where a Guid is expected, as in ConnectionPointConnector's constructor.
 */
namespace ObroVik.PP
{
 internal class RequestedInterfaces
 {
  // Word
  public const string WordAppEventsID2 = "000209fe-0000-0000-c000-000000000046";
  public const string WordAppEventsID3 = "00020A00-0000-0000-C000-000000000046";
  public const string WordAppEventsID4 = "00020A01-0000-0000-C000-000000000046";
  // PowerPoint
  public const string PowerPointAppEventsID = "914934C2-5A91-11CF-8700-00AA0060263B";
  // Addin
  public const string AddinEventsID = "441D6D15-71C6-43f7-89AF-B56EA1516DAE";
 }
}
