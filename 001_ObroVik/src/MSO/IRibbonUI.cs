using System;

namespace ObroVik.MSO
{
 /// <summary>
 /// The ribbon a host has loaded; Invalidate asks the host to read the controls' state again.
 /// </summary>
 public interface IRibbonUI
 {
  void Invalidate();
 }

 /// <summary>
 /// The ribbon control a callback comes from.
 /// </summary>
 public interface IRibbonControl
 {
  string Id { get; }
  object Context { get; }
 }

 public delegate void ADXRibbonBeforeCreate_EventHandler(object sender, string ribbonId);
 public delegate void ADXRibbonLoaded_EventHandler(object sender, IRibbonUI ribbon);
}
