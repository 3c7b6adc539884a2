using System;

namespace ObroVik.XL
{
 /// <summary>Passed to ADXExcelTaskPanesManager.ADXInitialize once the manager is connected to the host.</summary>
 public class ADXInitializeEventArgs : System.EventArgs
 {
  private readonly object _hostApplication;

  public ADXInitializeEventArgs(object hostApplication)
  {
   _hostApplication = hostApplication;
  }

  public object HostApplication
  {
   get
   {
    return _hostApplication;
   }
  }
 }

 /// <summary>Passed to a pane's ADXBeforeTaskPaneShow; setting the pane's Visible to False there cancels the show.</summary>
 public class ADXBeforeTaskPaneShowEventArgs : System.EventArgs
 {
 }

 /// <summary>Passed to a pane's ADXAfterTaskPaneShow once it is shown.</summary>
 public class ADXAfterTaskPaneShowEventArgs : System.EventArgs
 {
 }

 /// <summary>Passed to a pane's ADXAfterTaskPaneHide once it is hidden.</summary>
 public class ADXAfterTaskPaneHideEventArgs : System.EventArgs
 {
 }
}
