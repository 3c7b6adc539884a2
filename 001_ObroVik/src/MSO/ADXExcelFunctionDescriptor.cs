using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A category of worksheet functions (as Excel's function wizard lists them).</summary>
 public class ADXExcelFunctionCategory : Component
 {
  private string _categoryName = string.Empty;
  private readonly List<ADXExcelFunctionDescriptor> _functionDescriptors = new List<ADXExcelFunctionDescriptor>();

  public ADXExcelFunctionCategory()
  {
  }

  public ADXExcelFunctionCategory(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public string CategoryName
  {
   get
   {
    return _categoryName;
   }
   set
   {
    _categoryName = value ?? string.Empty;
   }
  }

  public IList<ADXExcelFunctionDescriptor> FunctionDescriptors
  {
   get
   {
    return _functionDescriptors;
   }
  }
 }

 /// <summary>
 /// Describes a worksheet function: FunctionName is the name of a public static method of the XLL
 /// module's class (or a class nested in it), and the parameter descriptors name its parameters.
 /// </summary>
 public class ADXExcelFunctionDescriptor : Component
 {
  private string _functionName = string.Empty;
  private string _description = string.Empty;
  private bool _isMacro = false;
  private readonly List<ADXExcelParameterDescriptor> _parameterDescriptors = new List<ADXExcelParameterDescriptor>();

  public ADXExcelFunctionDescriptor()
  {
  }

  public ADXExcelFunctionDescriptor(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public string FunctionName
  {
   get
   {
    return _functionName;
   }
   set
   {
    _functionName = value ?? string.Empty;
   }
  }

  public string Description
  {
   get
   {
    return _description;
   }
   set
   {
    _description = value ?? string.Empty;
   }
  }

  /// <summary>A macro function may change the workbook; a host calls it outside formula evaluation.</summary>
  public bool IsMacro
  {
   get
   {
    return _isMacro;
   }
   set
   {
    _isMacro = value;
   }
  }

  public IList<ADXExcelParameterDescriptor> ParameterDescriptors
  {
   get
   {
    return _parameterDescriptors;
   }
  }
 }

 /// <summary>
 /// Describes a parameter of a worksheet function. A range argument arrives as an ADXExcelRef,
 /// or, with AcceptAsArray, as the range's values.
 /// </summary>
 public class ADXExcelParameterDescriptor : Component
 {
  private string _parameterName = string.Empty;
  private string _description = string.Empty;
  private bool _acceptAsArray = false;

  public ADXExcelParameterDescriptor()
  {
  }

  public ADXExcelParameterDescriptor(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public string ParameterName
  {
   get
   {
    return _parameterName;
   }
   set
   {
    _parameterName = value ?? string.Empty;
   }
  }

  public string Description
  {
   get
   {
    return _description;
   }
   set
   {
    _description = value ?? string.Empty;
   }
  }

  public bool AcceptAsArray
  {
   get
   {
    return _acceptAsArray;
   }
   set
   {
    _acceptAsArray = value;
   }
  }
 }
}
