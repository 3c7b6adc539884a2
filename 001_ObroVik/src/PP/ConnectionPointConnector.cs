using System;
using System.Runtime.InteropServices.ComTypes;
using System.Runtime.InteropServices;

namespace ObroVik.PP
{
 /// <summary>
 /// Subscribes a sink to a COM connection point on construction and unsubscribes on Dispose; keep
 /// it alive while events are wanted.
 /// </summary>
 internal class ConnectionPointConnector : IDisposable
 {
  IConnectionPoint m_oConnectionPoint;
  int m_Cookie = 0;
  private object _sinkObject;
  private object _connectionPointContainer;
  private Guid _requestedInterface;
  private bool Connect()
  {
   IConnectionPointContainer iConnectionPointContainer = _connectionPointContainer as IConnectionPointContainer;
   // An object without connection points (a .NET object of this process) cannot be connected to.
   if (iConnectionPointContainer == null)
    return false;
   // FindConnectionPoint may return no point, in which case Advise is skipped and the cookie stays
   // zero.
   iConnectionPointContainer.FindConnectionPoint(ref _requestedInterface, out m_oConnectionPoint);
   if (m_oConnectionPoint != null)
   {
    m_oConnectionPoint.Advise(_sinkObject, out m_Cookie);
   }
   iConnectionPointContainer = null;
   // A cookie of zero means not connected; Disconnect relies on the same rule to skip Unadvise.
   return m_Cookie > 0;
  }
  public ConnectionPointConnector(object sinkObject, object connectionPointContainer, Guid requestedInterface)
  {
   _sinkObject = sinkObject;
   _connectionPointContainer = connectionPointContainer;
   _requestedInterface = requestedInterface;
   // A failed connection is not reported to the caller; the object simply stays unconnected.
   if (!this.Connect())
   {
   }
  }
  private void Disconnect()
  {
   if (m_Cookie != 0)
   {
    try
    {
     // Unadvise can fail if the source has already gone away, so the failure is swallowed and the
     // cookie is cleared anyway.
     m_oConnectionPoint.Unadvise(m_Cookie);
    }
    catch (Exception)
    {
    }
    m_Cookie = 0;
   }
  }
  public void Dispose()
  {
   Disconnect();
   _sinkObject = null;
   _connectionPointContainer = null;
   _requestedInterface = Guid.Empty;
  }
 }
}
