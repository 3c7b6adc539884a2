using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace ObroVik.PP
{
 /// <summary>
 /// Names and helpers shared by the PowerPoint part.
 /// </summary>
 internal static class Globals
 {
  /// <summary>
  /// Registry subkey of the task pane positions and sizes.
  /// </summary>
  internal const string ADXPPForm = "ADXPPForm";

  /// <summary>
  /// Window class of the PowerPoint main window from 2010 on.
  /// </summary>
  internal const string PowerPointWindowClassName = "PPTFrameClass";

  /// <summary>
  /// Releases a COM object; other objects (the host's .NET stand-ins) hold no reference to release.
  /// </summary>
  internal static void ReleaseComObject(object obj)
  {
   if (obj != null && Marshal.IsComObject(obj))
    Marshal.ReleaseComObject(obj);
  }

  internal static int IndexOfADXString(string s, string sub)
  {
   if (s == null || sub == null) return -1;
   return s.IndexOf(sub, StringComparison.OrdinalIgnoreCase);
  }

  internal static bool CompareADXStrings(string s1, string s2)
  {
   return string.Equals(s1 ?? string.Empty, s2 ?? string.Empty, StringComparison.OrdinalIgnoreCase);
  }

  internal static string ProductVersionAndPackage()
  {
   AssemblyName name = typeof(Globals).Assembly.GetName();
   return name.Name + " " + name.Version;
  }
 }
}
