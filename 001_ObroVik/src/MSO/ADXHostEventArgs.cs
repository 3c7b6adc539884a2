using System;

namespace ObroVik.MSO
{
 /// <summary>Passed to a host "before" event; a handler sets Cancel to stop the host's action.</summary>
 public class ADXHostBeforeActionEventArgs : System.EventArgs
 {
  private readonly object _hostObject;
  private bool _cancel;

  public ADXHostBeforeActionEventArgs(object hostObject, bool cancel)
  {
   _hostObject = hostObject;
   _cancel = cancel;
  }

  /// <summary>The host object the action applies to (e.g. the workbook being closed).</summary>
  public object HostObject
  {
   get
   {
    return _hostObject;
   }
  }

  public bool Cancel
  {
   get
   {
    return _cancel;
   }
   set
   {
    _cancel = value;
   }
  }
 }

 /// <summary>Passed to WorkbookBeforeSave: the workbook, whether the Save As dialog shows, and Cancel.</summary>
 public class ADXHostBeforeSaveEventArgs : ADXHostBeforeActionEventArgs
 {
  private readonly bool _saveAsUI;

  public ADXHostBeforeSaveEventArgs(object hostObject, bool saveAsUI, bool cancel)
   : base(hostObject, cancel)
  {
   _saveAsUI = saveAsUI;
  }

  public bool SaveAsUI
  {
   get
   {
    return _saveAsUI;
   }
  }
 }

 public delegate void ADXHostActiveObject_EventHandler(object sender, object hostObj);
 public delegate void ADXHostBeforeAction_EventHandler(object sender, ADXHostBeforeActionEventArgs e);
 public delegate void ADXHostBeforeSave_EventHandler(object sender, ADXHostBeforeSaveEventArgs e);
 public delegate void ADXHostAfterSave_EventHandler(object sender, object hostObj, bool success);
 public delegate void ADXExcelSheet_EventHandler(object sender, object sheet, object target);
}
