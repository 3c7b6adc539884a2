/*
 * Declares PowerPoint's application event interface as a dispatch interface, so a class
 * implementing it can join the host's connection point and receive events. PowerPoint calls each
 * member through IDispatch by its DispId, so the ids, not the names or order of the methods,
 * decide which method an event reaches.
 */
using System.Runtime.InteropServices;

namespace ObroVik.PP
{
 /// <summary>
 /// PowerPoint's application event interface (dispatch ids of its EApplication events), which
 /// PowerPointApplicationEvents implements to receive the events through a connection point.
 /// </summary>
 [Guid(RequestedInterfaces.PowerPointAppEventsID)]
 [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
 [ComVisible(true)]
 public interface IPowerPointApplicationEvents
 {
  /// <summary>
  /// Ids run without gaps from 2001 to 2031; changing one sends that event to another method or
  /// drops it.
  /// </summary>
  [DispId(2001)] int WindowSelectionChange(object selection);
  /// <summary>
  /// A handler that sets cancel to true stops PowerPoint's own action; the same holds for every
  /// member with a ref cancel parameter.
  /// </summary>
  [DispId(2002)] int WindowBeforeRightClick(object selection, ref bool cancel);
  [DispId(2003)] int WindowBeforeDoubleClick(object selection, ref bool cancel);
  [DispId(2004)] int PresentationClose(object presentation);
  [DispId(2005)] int PresentationSave(object presentation);
  [DispId(2006)] int PresentationOpen(object presentation);
  [DispId(2007)] int NewPresentation(object presentation);
  [DispId(2008)] int PresentationNewSlide(object slide);
  [DispId(2009)] int WindowActivate(object presentation, object documentWindow);
  [DispId(2010)] int WindowDeactivate(object presentation, object documentWindow);
  /// <summary>
  /// The slide-show events pass the show window, except SlideShowEnd, which passes the
  /// presentation.
  /// </summary>
  [DispId(2011)] int SlideShowBegin(object slideShowWindow);
  [DispId(2012)] int SlideShowNextBuild(object slideShowWindow);
  [DispId(2013)] int SlideShowNextSlide(object slideShowWindow);
  [DispId(2014)] int SlideShowEnd(object presentation);
  [DispId(2015)] int PresentationPrint(object presentation);
  [DispId(2016)] int SlideSelectionChanged(object slideRange);
  [DispId(2017)] int ColorSchemeChanged(object slideRange);
  [DispId(2018)] int PresentationBeforeSave(object presentation, ref bool cancel);
  [DispId(2019)] int SlideShowNextClick(object slideShowWindow, object effect);
  [DispId(2020)] int AfterNewPresentation(object presentation);
  [DispId(2021)] int AfterPresentationOpen(object presentation);
  [DispId(2022)] int PresentationSync(object presentation, object syncEventType);
  [DispId(2023)] int SlideShowOnNext(object slideShowWindow);
  [DispId(2024)] int SlideShowOnPrevious(object slideShowWindow);
  [DispId(2025)] void PresentationBeforeClose(object presentation, ref bool cancel);
  [DispId(2026)] void ProtectedViewWindowOpen(object protViewWindow);
  [DispId(2027)] void ProtectedViewWindowBeforeEdit(object protViewWindow, ref bool cancel);
  /// <summary>
  /// The close reason arrives as a plain int, the numeric value of PowerPoint's close-reason
  /// enumeration.
  /// </summary>
  [DispId(2028)] void ProtectedViewWindowBeforeClose(object protViewWindow, int protectedViewCloseReason, ref bool cancel);
  [DispId(2029)] void ProtectedViewWindowActivate(object protViewWindow);
  [DispId(2030)] void ProtectedViewWindowDeactivate(object protViewWindow);
  [DispId(2031)] void PresentationCloseFinal(object presentation);
 }
}
