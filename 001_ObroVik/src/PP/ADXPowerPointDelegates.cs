/*
 * Declares the eleven delegate types of the task pane events; each takes the raising object and an
 * arguments object whose class carries the same event name, so a handler's signature follows from
 * the event it is attached to.
 */
namespace ObroVik.PP
{
 public delegate void ADXInitializeEventHandler(object sender, ADXInitializeEventArgs e);
 public delegate void ADXBeforeTaskPaneInstanceCreateEventHandler(object sender, ADXBeforeTaskPaneInstanceCreateEventArgs e);
 public delegate void ADXErrorEventHandler(object sender, ADXErrorEventArgs e);
 public delegate void ADXBeforeTaskPaneShowEventHandler(object sender, ADXBeforeTaskPaneShowEventArgs e);
 public delegate void ADXAfterTaskPaneShowEventHandler(object sender, ADXAfterTaskPaneShowEventArgs e);
 public delegate void ADXAfterTaskPaneHideEventHandler(object sender, ADXAfterTaskPaneHideEventArgs e);
 public delegate void ADXEnterEventHandler(object sender, ADXEnterEventArgs e);
 public delegate void ADXLeaveEventHandler(object sender, ADXLeaveEventArgs e);
 public delegate void ADXPostMessageReceivedEventHandler(object sender, ADXPostMessageReceivedEventArgs e);
 public delegate void ADXCloseButtonClickEventHandler(object sender, ADXCloseButtonClickEventArgs e);
 public delegate void ADXDPIChangedEventHandler(object sender, ADXDPIChangedEventArgs e);
}
