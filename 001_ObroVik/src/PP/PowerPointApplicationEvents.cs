/*
 * Receives PowerPoint application events through IPowerPointApplicationEvents and hands chosen
 * ones to the task panes manager. ClassInterfaceType.None means COM sees no class interface for
 * this type, only the interfaces it implements. Each handler runs its body in try and passes its
 * object arguments to Globals.ReleaseComObject in finally, so they are released even when the body
 * throws. Only WindowActivate and ProtectedViewWindowActivate forward anything, each through a
 * PowerPointContextArgs built and disposed within the call; the other handlers do nothing but
 * release. Dispose clears the manager reference, after which handlers skip forwarding but still
 * release.
 */
using System;
using System.Runtime.InteropServices;

namespace ObroVik.PP
{
 [ClassInterface(ClassInterfaceType.None)]
 public sealed class PowerPointApplicationEvents : IPowerPointApplicationEvents, IDisposable
 {
  /// <summary>
  /// Same reference as eventsHandler, so it is null after Dispose.
  /// </summary>
  internal ADXPowerPointTaskPanesManager FormsManager
  {
   get
   {
    return eventsHandler;
   }
  }
  private ADXPowerPointTaskPanesManager eventsHandler = null;

  internal PowerPointApplicationEvents(ADXPowerPointTaskPanesManager eventsHandler)
  {
   this.eventsHandler = eventsHandler;
  }
  public void Dispose()
  {
   this.eventsHandler = null;
  }

  /// <summary>
  /// The int-returning handlers return 0 when the body completes; an exception from the body
  /// propagates after the release in finally.
  /// </summary>
  int IPowerPointApplicationEvents.WindowSelectionChange(object selection)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(selection);
   }
   return 0;
  }
  /// <summary>
  /// cancel is never assigned, so PowerPoint gets back the value it passed in.
  /// </summary>
  int IPowerPointApplicationEvents.WindowBeforeRightClick(object selection, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(selection);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.WindowBeforeDoubleClick(object selection, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(selection);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.PresentationClose(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.PresentationSave(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.PresentationOpen(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.NewPresentation(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.PresentationNewSlide(object slide)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slide);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.WindowActivate(object presentation, object documentWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
     // The three-argument context wraps the received presentation and window itself and looks up
     // the host handle. The using block disposes it before finally releases the raw arguments.
     using (PowerPointContextArgs eventContext = new PowerPointContextArgs(FormsManager, presentation, documentWindow))
     {
      eventsHandler.DoWindowActivate(eventContext);
     }
    }
   }
   finally
   {
    // Both raw arguments are released even when building the context or DoWindowActivate throws.
    Globals.ReleaseComObject(presentation);
    Globals.ReleaseComObject(documentWindow);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.WindowDeactivate(object presentation, object documentWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
    Globals.ReleaseComObject(documentWindow);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowBegin(object slideShowWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slideShowWindow);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowNextBuild(object slideShowWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slideShowWindow);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowNextSlide(object slideShowWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slideShowWindow);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowEnd(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.PresentationPrint(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideSelectionChanged(object slideRange)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slideRange);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.ColorSchemeChanged(object slideRange)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(slideRange);
   }
   return 0;
  }
  /// <summary>
  /// cancel is left as received, so saving is not stopped here.
  /// </summary>
  int IPowerPointApplicationEvents.PresentationBeforeSave(object presentation, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowNextClick(object slideShowWindow, object effect)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    // Both objects from this event are released, slideShowWindow first and then effect.
    Globals.ReleaseComObject(slideShowWindow);
    Globals.ReleaseComObject(effect);
   }
   return 0;
  }

  int IPowerPointApplicationEvents.AfterNewPresentation(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.AfterPresentationOpen(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  /// <summary>
  /// Only presentation is passed to Globals.ReleaseComObject in this handler.
  /// </summary>
  int IPowerPointApplicationEvents.PresentationSync(object presentation, object syncEventType)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
   return 0;
  }
  int IPowerPointApplicationEvents.SlideShowOnNext(object window)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(window);
   }
   return 0;
  }

  int IPowerPointApplicationEvents.SlideShowOnPrevious(object window)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(window);
   }
   return 0;
  }

  /// <summary>
  /// From here on the handlers return void, so there is no status code to report.
  /// </summary>
  void IPowerPointApplicationEvents.PresentationBeforeClose(object presentation, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
  }

  void IPowerPointApplicationEvents.PresentationCloseFinal(object presentation)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(presentation);
   }
  }

  void IPowerPointApplicationEvents.ProtectedViewWindowActivate(object protViewWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
     // Wrapped with both flags false. The using blocks end in reverse order, so eventContext is
     // disposed before protectedWindow.
     using (ProtectedWindowWrapper protectedWindow = new ProtectedWindowWrapper(protViewWindow, false, false))
     using (PowerPointContextArgs eventContext = new PowerPointContextArgs(FormsManager, protectedWindow))
     {
      // For v2010 and later, the context's host-handle search can use this window's Caption when
      // the active-window lookup finds nothing.
      eventsHandler.DoProtectedWindowAactivate(eventContext);
     }
    }
   }
   finally
   {
    // Released after both wrappers are disposed, since the using blocks end inside try.
    Globals.ReleaseComObject(protViewWindow);
   }
  }

  /// <summary>
  /// protectedViewCloseReason is an int and needs no release; only protViewWindow is released.
  /// </summary>
  void IPowerPointApplicationEvents.ProtectedViewWindowBeforeClose(object protViewWindow, int protectedViewCloseReason, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(protViewWindow);
   }
  }

  void IPowerPointApplicationEvents.ProtectedViewWindowBeforeEdit(object protViewWindow, ref bool cancel)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(protViewWindow);
   }
  }

  void IPowerPointApplicationEvents.ProtectedViewWindowDeactivate(object protViewWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(protViewWindow);
   }
  }

  /// <summary>
  /// Same shape as the other protected-view handlers: nothing is forwarded, and protViewWindow is
  /// released.
  /// </summary>
  void IPowerPointApplicationEvents.ProtectedViewWindowOpen(object protViewWindow)
  {
   try
   {
    if (eventsHandler != null)
    {
    }
   }
   finally
   {
    Globals.ReleaseComObject(protViewWindow);
   }
  }
 }
}
