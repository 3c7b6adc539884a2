/*
 * Holds no state of its own: every property reads and writes the ObroVik.Extensions.Log value
 * directly, so a setting changed through either class is seen through the other. The class is not
 * static, yet all its members are.
 */
using ObroVik.Extensions;

namespace ObroVik.PP
{
 /// <summary>
 /// Static facade that forwards every call unchanged to ObroVik.Extensions.Log, so callers in this
 /// namespace need no second import.
 /// </summary>
 public class Log
 {
  public static void AddException(string mes, string detailedInfo)
  {
   ObroVik.Extensions.Log.AddException(mes, detailedInfo);
  }
  public static void AddSystemInfo(string info)
  {
   ObroVik.Extensions.Log.AddSystemInfo(info);
  }
  public static void AddMessage(string mes)
  {
   ObroVik.Extensions.Log.AddMessage(mes);
  }
  public static void AddWarning(string mes)
  {
   ObroVik.Extensions.Log.AddWarning(mes);
  }
  /// <summary>
  /// No pairing with RemoveIndent is enforced here; each call is forwarded on its own.
  /// </summary>
  public static void AddIndent()
  {
   ObroVik.Extensions.Log.AddIndent();
  }
  public static void RemoveIndent()
  {
   ObroVik.Extensions.Log.RemoveIndent();
  }
  /// <summary>
  /// The count is passed through without any range check in this class.
  /// </summary>
  public static void SetCountLastMessages(int count)
  {
   ObroVik.Extensions.Log.SetCountLastMessages(count);
  }
  public static string GetMessages()
  {
   return ObroVik.Extensions.Log.GetMessages();
  }
  public static void ShowMessages(string caption)
  {
   ObroVik.Extensions.Log.ShowMessages(caption);
  }
  public static void ClearMessages()
  {
   ObroVik.Extensions.Log.ClearMessages();
  }
  /// <summary>
  /// The file name is forwarded as given, with no checks here.
  /// </summary>
  public static void Save(string fileName)
  {
   ObroVik.Extensions.Log.Save(fileName);
  }
  /// <summary>
  /// Setting this changes the ObroVik.Extensions.Log flag itself, not a copy.
  /// </summary>
  public static bool SaveLogToFilebyDefaultAfterAddingEachMessage
  {
   get
   {
    return ObroVik.Extensions.Log.SaveLogToFilebyDefaultAfterAddingEachMessage;
   }
   set
   {
    ObroVik.Extensions.Log.SaveLogToFilebyDefaultAfterAddingEachMessage = value;
   }
  }
  public static bool SaveLogToFilebyDefaultWhenManagerIsDisposed
  {
   get
   {
    return ObroVik.Extensions.Log.SaveLogToFilebyDefaultWhenManagerIsDisposed;
   }
   set
   {
    ObroVik.Extensions.Log.SaveLogToFilebyDefaultWhenManagerIsDisposed = value;
   }
  }
  public static string LogFileByDefault
  {
   get
   {
    return ObroVik.Extensions.Log.LogFileByDefault;
   }
   set
   {
    ObroVik.Extensions.Log.LogFileByDefault = value;
   }
  }
 }
}
