using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Reflection;

namespace ObroVik.MSO
{
 /// <summary>
 /// The worksheet-function module: a Component whose container holds function categories and
 /// descriptors. A host's formula evaluation looks a described function up by name (FindFunction,
 /// GetFunctionMethod) and calls it (CallFunction); the function is a public static method of the
 /// module's class or of a class nested in it.
 /// </summary>
 public class ADXXLLModule : Component
 {
  private static ADXXLLModule _currentInstance = null;
  private string _addinName = string.Empty;

  public ADXXLLModule()
  {
   _currentInstance = this;
  }

  /// <summary>The module the host has loaded (the last one created).</summary>
  public static ADXXLLModule CurrentInstance
  {
   get
   {
    return _currentInstance;
   }
  }

  public string AddinName
  {
   get
   {
    return _addinName;
   }
   set
   {
    _addinName = value;
   }
  }

  public virtual IContainer GetContainer()
  {
   return this.Container;
  }

  /// <summary>
  /// Office registers the XLL with Excel; here there is no registration, so this checks that the
  /// type is an XLL module.
  /// </summary>
  protected static void RegisterXLLInternal(Type t)
  {
   CheckModuleType(t);
  }

  protected static void UnregisterXLLInternal(Type t)
  {
   CheckModuleType(t);
  }

  private static void CheckModuleType(Type t)
  {
   if (t == null)
    throw new ArgumentNullException("t");
   if (!typeof(ADXXLLModule).IsAssignableFrom(t))
    throw new ArgumentException(t.FullName + " is not an ADXXLLModule.", "t");
  }

  /// <summary>The functions the module describes, from its container's categories and descriptors.</summary>
  public IList<ADXExcelFunctionDescriptor> GetFunctionDescriptors()
  {
   List<ADXExcelFunctionDescriptor> list = new List<ADXExcelFunctionDescriptor>();
   IContainer container = GetContainer();
   if (container == null)
    return list;
   foreach (IComponent component in container.Components)
   {
    ADXExcelFunctionCategory category = component as ADXExcelFunctionCategory;
    if (category != null)
    {
     foreach (ADXExcelFunctionDescriptor descriptor in category.FunctionDescriptors)
     {
      if (!list.Contains(descriptor))
       list.Add(descriptor);
     }
    }
    ADXExcelFunctionDescriptor single = component as ADXExcelFunctionDescriptor;
    if (single != null && !list.Contains(single))
     list.Add(single);
   }
   return list;
  }

  /// <summary>The descriptor of the function with this name (case-insensitive, as Excel names are); null if none.</summary>
  public ADXExcelFunctionDescriptor FindFunction(string functionName)
  {
   foreach (ADXExcelFunctionDescriptor descriptor in GetFunctionDescriptors())
   {
    if (string.Equals(descriptor.FunctionName, functionName, StringComparison.OrdinalIgnoreCase))
     return descriptor;
   }
   return null;
  }

  /// <summary>
  /// The public static method that implements a function: declared on the module type or a type
  /// nested in it, named as the function. Null if there is none.
  /// </summary>
  public static MethodInfo GetFunctionMethod(Type moduleType, string functionName)
  {
   if (moduleType == null || string.IsNullOrEmpty(functionName))
    return null;
   List<Type> types = new List<Type>();
   types.Add(moduleType);
   for (int i = 0; i < types.Count; i++)
   {
    foreach (Type nested in types[i].GetNestedTypes(BindingFlags.Public | BindingFlags.NonPublic))
     types.Add(nested);
   }
   foreach (Type type in types)
   {
    MethodInfo method = type.GetMethod(functionName,
     BindingFlags.Public | BindingFlags.Static | BindingFlags.IgnoreCase | BindingFlags.DeclaredOnly);
    if (method != null)
     return method;
   }
   return null;
  }

  /// <summary>
  /// Calls the described function with the given arguments; missing trailing arguments (or
  /// Type.Missing) take the parameter's default. Throws if the module describes no such function.
  /// </summary>
  public object CallFunction(string functionName, params object[] args)
  {
   ADXExcelFunctionDescriptor descriptor = FindFunction(functionName);
   if (descriptor == null)
    throw new MissingMethodException(GetType().FullName, functionName);
   MethodInfo method = GetFunctionMethod(GetType(), descriptor.FunctionName);
   if (method == null)
    throw new MissingMethodException(GetType().FullName, descriptor.FunctionName);
   ParameterInfo[] parameters = method.GetParameters();
   if (args == null)
    args = new object[0];
   if (args.Length > parameters.Length)
    throw new TargetParameterCountException(descriptor.FunctionName + " takes at most " + parameters.Length + " arguments.");
   object[] values = new object[parameters.Length];
   for (int i = 0; i < parameters.Length; i++)
   {
    object value = i < args.Length ? args[i] : Type.Missing;
    if (value == Type.Missing)
    {
     if (!parameters[i].IsOptional)
      throw new ArgumentException("Argument " + parameters[i].Name + " of " + descriptor.FunctionName + " is required.");
     value = parameters[i].DefaultValue == DBNull.Value ? null : parameters[i].DefaultValue;
    }
    values[i] = value;
   }
   try
   {
    return method.Invoke(null, values);
   }
   catch (TargetInvocationException ex)
   {
    if (ex.InnerException != null)
     System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw();
    throw;
   }
  }
 }
}
