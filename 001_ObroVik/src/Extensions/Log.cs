using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace ObroVik.Extensions
{
 /// <summary>
 /// The framework's diagnostic log: the last messages in memory, indented by nesting, optionally written to a
 /// file after each message.
 /// </summary>
 internal static class Log
 {
  private static readonly object sync = new object();
  private static readonly LinkedList<string> messages = new LinkedList<string>();
  private static int countLastMessages = 1000;
  private static int indent = 0;
  private static bool saveAfterEachMessage = false;
  private static bool saveWhenManagerIsDisposed = false;
  private static string logFileByDefault = string.Empty;
  private static string addinName = string.Empty;

  private static void Add(string kind, string text)
  {
   string line;
   lock (sync)
   {
    line = string.Format("{0:HH:mm:ss.fff} {1}{2}{3}", DateTime.Now, new string(' ', indent * 2), kind, text);
    messages.AddLast(line);
    while (messages.Count > countLastMessages)
     messages.RemoveFirst();
   }
   if (saveAfterEachMessage && logFileByDefault.Length > 0)
   {
    try
    {
     lock (sync)
      File.AppendAllText(logFileByDefault, line + Environment.NewLine);
    }
    catch (Exception)
    {
     // A log that cannot be written must not break the add-in.
    }
   }
  }

  public static void AddException(string mes, string detailedInfo)
  {
   Add("EXCEPTION: ", mes + Environment.NewLine + detailedInfo);
  }
  public static void AddSystemInfo(string info)
  {
   Add("INFO: ", info);
  }
  public static void AddMessage(string mes)
  {
   Add(string.Empty, mes);
  }
  public static void AddWarning(string mes)
  {
   Add("WARNING: ", mes);
  }
  public static void AddIndent()
  {
   lock (sync)
    indent++;
  }
  public static void RemoveIndent()
  {
   lock (sync)
    if (indent > 0) indent--;
  }
  public static void SetCountLastMessages(int count)
  {
   lock (sync)
   {
    countLastMessages = Math.Max(1, count);
    while (messages.Count > countLastMessages)
     messages.RemoveFirst();
   }
  }
  public static string GetMessages()
  {
   StringBuilder sb = new StringBuilder();
   lock (sync)
   {
    if (addinName.Length > 0)
     sb.AppendLine(addinName);
    foreach (string line in messages)
     sb.AppendLine(line);
   }
   return sb.ToString();
  }
  public static void ShowMessages(string caption)
  {
   MessageBox.Show(GetMessages(), caption);
  }
  public static void ClearMessages()
  {
   lock (sync)
    messages.Clear();
  }
  public static void Save(string fileName)
  {
   File.WriteAllText(fileName, GetMessages());
  }
  public static bool SaveLogToFilebyDefaultAfterAddingEachMessage
  {
   get { return saveAfterEachMessage; }
   set { saveAfterEachMessage = value; }
  }
  public static bool SaveLogToFilebyDefaultWhenManagerIsDisposed
  {
   get { return saveWhenManagerIsDisposed; }
   set { saveWhenManagerIsDisposed = value; }
  }
  public static string LogFileByDefault
  {
   get { return logFileByDefault; }
   set { logFileByDefault = value ?? string.Empty; }
  }
  public static string AddinName
  {
   get { return addinName; }
   set { addinName = value ?? string.Empty; }
  }
 }

 /// <summary>
 /// Logs a name and indents the messages logged until it is disposed.
 /// </summary>
 internal class LogIndent : IDisposable
 {
  public LogIndent(string name)
  {
   Log.AddMessage(name);
   Log.AddIndent();
  }
  public void Dispose()
  {
   Log.RemoveIndent();
  }
 }

 /// <summary>
 /// Logs the start and the end of handling a host event.
 /// </summary>
 internal class LogEvent : IDisposable
 {
  private readonly string name;
  public LogEvent(string name)
  {
   this.name = name;
   Log.AddMessage("BEGIN " + name);
   Log.AddIndent();
  }
  public void Dispose()
  {
   Log.RemoveIndent();
   Log.AddMessage("END " + name);
  }
 }

 /// <summary>
 /// Marks the time an event of the framework is being raised. While an event raised with LockRegionState is in
 /// progress, region states may not be changed (see RegionStateLocked).
 /// </summary>
 internal class ADXEventRaising : IDisposable
 {
  [ThreadStatic]
  private static int lockCount;
  private readonly bool locks;
  private bool disposed = false;

  public ADXEventRaising(string eventName, EventOptions options)
  {
   Log.AddMessage("Raise " + eventName);
   locks = options == EventOptions.LockRegionState;
   if (locks)
    lockCount++;
  }

  internal static bool RegionStateLocked
  {
   get { return lockCount > 0; }
  }

  public void Dispose()
  {
   if (!disposed)
   {
    disposed = true;
    if (locks)
     lockCount--;
   }
  }
 }
}
