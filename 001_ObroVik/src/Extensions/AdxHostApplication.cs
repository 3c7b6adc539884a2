/*
 * Host kinds, host version numbers per host, and add-in connection states, all hidden from COM.
 */
using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 [ComVisible(false)]
 internal enum ADXHostType
 {
  Unknown = -1,
  Excel = 0,
  Word = 1,
  Outlook = 2,
  PowerPoint = 3
 }
 /// <summary>
 /// Version values follow the host's major version number, so v2010 is 14, right after v2007 at 12
 /// with no 13. Code that compares versions with &lt; or &gt; relies on this numeric order.
 /// </summary>
 [ComVisible(false)]
 internal enum ADXHostVersion
 {
  vUnknown = 0,
  v2000 = 9,
  v2002 = 10,
  v2003 = 11,
  v2007 = 12,
  v2010 = 14,
  v2013 = 15,
  v2016 = 16,
 }

 [ComVisible(false)]
 internal enum ADXExcelVersion
 {
  vUnknown = 0,
  v2000 = 9,
  v2002 = 10,
  v2003 = 11,
  v2007 = 12,
  v2010 = 14,
  v2013 = 15,
  v2016 = 16,
  /// <summary>
  /// WPS
  /// </summary>
  v2007WPS = 112
 }

 [ComVisible(false)]
 internal enum ADXPowerPointVersion
 {
  vUnknown = 0,
  v2000 = 9,
  v2002 = 10,
  v2003 = 11,
  v2007 = 12,
  v2010 = 14,
  v2013 = 15,
  v2016 = 16,
 }

 [ComVisible(false)]
 internal enum ADXWordVersion
 {
  vUnknown = 0,
  v2000 = 9,
  v2002 = 10,
  v2003 = 11,
  v2007 = 12,
  v2010 = 14,
  v2013 = 15,
  v2016 = 16
 }

 [ComVisible(false)]
 internal enum AddinConnectedState
 {
  /// <summary>
  /// Unknown is 0, so a default-initialised value of this type reads as Unknown.
  /// </summary>
  Unknown = 0,
  Inactive = 1,
  Active = 2,
 }
}
