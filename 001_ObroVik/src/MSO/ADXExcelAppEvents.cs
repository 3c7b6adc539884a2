/*
 * Hands Excel application events from a host to the add-in's handlers. Each RaiseX method copies
 * its event's delegate and, if any handler is attached, runs it through
 * ADXAddinModule.RaiseInCurrent. When no module is current, the call runs directly, so an
 * exception reaches the host after all. The two before-events build an args object, pass it to
 * every handler in turn, and return its Cancel flag so the host can decide whether to go on. Host
 * objects are passed through untyped and never inspected.
 */
using System;
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>
 /// Excel application events for the add-in. The host raises each event X by calling RaiseX with
 /// the event's arguments (host objects arrive as Object). A handler's exception goes to the
 /// current add-in module's OnError and not back to the host.
 /// </summary>
 public class ADXExcelAppEvents : Component
 {
  public event EventHandler CommandBarsUpdate;
  public event ADXHostActiveObject_EventHandler SheetActivate;
  public event ADXHostActiveObject_EventHandler SheetDeactivate;
  public event ADXHostActiveObject_EventHandler SheetCalculate;
  public event ADXExcelSheet_EventHandler SheetSelectionChange;
  public event ADXExcelSheet_EventHandler SheetPivotTableUpdate;
  public event ADXHostActiveObject_EventHandler WorkbookOpen;
  public event ADXHostActiveObject_EventHandler WorkbookActivate;
  public event ADXHostAfterSave_EventHandler WorkbookAfterSave;
  public event ADXHostBeforeAction_EventHandler WorkbookBeforeClose;
  public event ADXHostBeforeSave_EventHandler WorkbookBeforeSave;

  public ADXExcelAppEvents()
  {
  }

  /// <summary>
  /// Adding itself to the container lets a module that owns this container list the component among
  /// its own; a null container leaves it unowned.
  /// </summary>
  public ADXExcelAppEvents(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public void RaiseCommandBarsUpdate()
  {
   // The delegate is read once into a local and the lambda captures that copy, so a handler
   // removed after the null check cannot turn the call into a null call.
   EventHandler handler = CommandBarsUpdate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, EventArgs.Empty); });
  }

  public void RaiseSheetActivate(object sheet)
  {
   ADXHostActiveObject_EventHandler handler = SheetActivate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, sheet); });
  }

  public void RaiseSheetDeactivate(object sheet)
  {
   ADXHostActiveObject_EventHandler handler = SheetDeactivate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, sheet); });
  }

  public void RaiseSheetCalculate(object sheet)
  {
   ADXHostActiveObject_EventHandler handler = SheetCalculate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, sheet); });
  }

  public void RaiseSheetSelectionChange(object sheet, object range)
  {
   ADXExcelSheet_EventHandler handler = SheetSelectionChange;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, sheet, range); });
  }

  public void RaiseSheetPivotTableUpdate(object sheet, object pivotTable)
  {
   ADXExcelSheet_EventHandler handler = SheetPivotTableUpdate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, sheet, pivotTable); });
  }

  public void RaiseWorkbookOpen(object workbook)
  {
   ADXHostActiveObject_EventHandler handler = WorkbookOpen;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, workbook); });
  }

  public void RaiseWorkbookActivate(object workbook)
  {
   ADXHostActiveObject_EventHandler handler = WorkbookActivate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, workbook); });
  }

  public void RaiseWorkbookAfterSave(object workbook, bool success)
  {
   ADXHostAfterSave_EventHandler handler = WorkbookAfterSave;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, workbook, success); });
  }

  /// <summary>Raises WorkbookBeforeClose; returns the Cancel flag the handlers leave (true: don't close).</summary>
  public bool RaiseWorkbookBeforeClose(object workbook, bool cancel = false)
  {
   // The args are built before the handler check so the caller's cancel value returns unchanged
   // when nothing is attached; e.g. RaiseWorkbookBeforeClose(wb, true) with no handlers returns
   // true.
   ADXHostBeforeActionEventArgs e = new ADXHostBeforeActionEventArgs(workbook, cancel);
   ADXHostBeforeAction_EventHandler handler = WorkbookBeforeClose;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, e); });
   // A handler that sets Cancel and then throws still has its Cancel returned, since Raise catches
   // the exception and e keeps the value.
   return e.Cancel;
  }

  /// <summary>Raises WorkbookBeforeSave; returns the Cancel flag the handlers leave (true: don't save).</summary>
  public bool RaiseWorkbookBeforeSave(object workbook, bool saveAsUI, bool cancel = false)
  {
   // SaveAsUI is fixed at construction; handlers can change only Cancel.
   ADXHostBeforeSaveEventArgs e = new ADXHostBeforeSaveEventArgs(workbook, saveAsUI, cancel);
   ADXHostBeforeSave_EventHandler handler = WorkbookBeforeSave;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, e); });
   return e.Cancel;
  }
 }
}
