using System;
using System.Reflection;
using System.Runtime.InteropServices;
using Microsoft.Win32;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Late-bound access to the add-in module that owns a component: its host application, host and name.
 /// The module's properties are read when asked, as the host is only known once the module is connected.
 /// </summary>
 internal class AddinModuleWrapper : IDisposable
 {
  private object addinModule;

  public AddinModuleWrapper(object addinModule)
  {
   this.addinModule = addinModule;
  }

  public void Dispose()
  {
   addinModule = null;
  }

  public object AddinModuleObj
  {
   get { return addinModule; }
  }

  public object HostApplication
  {
   get { return GetProperty(addinModule, "HostApplication"); }
  }

  /// <summary>
  /// The module's HostType (an enum value such as ohaPowerPoint) as a HostType number; vtUnknown when the
  /// module has no host yet.
  /// </summary>
  public int HostType
  {
   get { return (int)HostTypeOf(addinModule); }
  }

  private static HostType HostTypeOf(object addinModule)
  {
   object hostType = GetProperty(addinModule, "HostType");
   string name = hostType == null ? string.Empty : hostType.ToString();
   if (name.IndexOf("PowerPoint", StringComparison.OrdinalIgnoreCase) >= 0) return Extensions.HostType.vtPowerPoint;
   if (name.IndexOf("Excel", StringComparison.OrdinalIgnoreCase) >= 0) return Extensions.HostType.vtExcel;
   if (name.IndexOf("Word", StringComparison.OrdinalIgnoreCase) >= 0) return Extensions.HostType.vtWord;
   if (name.IndexOf("Outlook", StringComparison.OrdinalIgnoreCase) >= 0) return Extensions.HostType.vtOutlook;
   return Extensions.HostType.vtUnknown;
  }

  /// <summary>
  /// True when the module's class, or one of its base classes, has one of the given names.
  /// </summary>
  public bool CheckAddinModuleTypeCompatibility(params string[] typeNames)
  {
   for (Type t = addinModule == null ? null : addinModule.GetType(); t != null; t = t.BaseType)
   {
    if (Array.IndexOf(typeNames, t.Name) >= 0)
     return true;
   }
   return false;
  }

  /// <summary>
  /// The add-in's key under HKEY_CURRENT_USER: Software\Microsoft\Office\(host)\AddIns\(ProgId of the module).
  /// </summary>
  public static string GetRegistryKeyName(object addinModule)
  {
   string host;
   switch (HostTypeOf(addinModule))
   {
    case Extensions.HostType.vtExcel: host = "Excel"; break;
    case Extensions.HostType.vtWord: host = "Word"; break;
    case Extensions.HostType.vtOutlook: host = "Outlook"; break;
    default: host = "PowerPoint"; break;
   }
   return @"Software\Microsoft\Office\" + host + @"\AddIns\" + ProgId(addinModule);
  }

  public static RegistryKey GetRegistryKey(object addinModule)
  {
   if (addinModule == null) return null;
   return Registry.CurrentUser.CreateSubKey(GetRegistryKeyName(addinModule));
  }

  /// <summary>
  /// The module's AddinName, or its ProgId when it has none.
  /// </summary>
  public static string GetAddinName(object addinModule)
  {
   string name = Convert.ToString(GetProperty(addinModule, "AddinName"));
   return string.IsNullOrEmpty(name) ? ProgId(addinModule) : name;
  }

  private static string ProgId(object addinModule)
  {
   if (addinModule == null) return string.Empty;
   Type t = addinModule.GetType();
   ProgIdAttribute progId = (ProgIdAttribute)Attribute.GetCustomAttribute(t, typeof(ProgIdAttribute));
   return progId != null ? progId.Value : t.FullName;
  }

  private static object GetProperty(object target, string name)
  {
   if (target == null) return null;
   PropertyInfo property = target.GetType().GetProperty(name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.FlattenHierarchy);
   return property == null ? null : property.GetValue(target, null);
  }
 }
}
