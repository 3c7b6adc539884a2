/*
 * Links a sink object to an event source. A COM source is linked through its connection point for
 * the requested interface ID. Any other object has its .NET events joined to same-named methods of
 * the sink interface carrying that GUID. The constructor connects at once. Dispose undoes
 * whichever link was made and drops every reference, and nothing reconnects afterwards.
 */
using System;
using System.Collections.Generic;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.InteropServices.ComTypes;
using System.Runtime.InteropServices;

namespace ObroVik.PP
{
 internal class ConnectionPointConnector : IDisposable
 {
  IConnectionPoint m_oConnectionPoint;
  /// <summary>
  /// Zero means no Advise is in effect; Disconnect calls Unadvise only when the cookie is non-zero.
  /// </summary>
  int m_Cookie = 0;
  private object _sinkObject;
  private object _connectionPointContainer;
  private Guid _requestedInterface;
  /// <summary>
  /// Each event paired with the exact delegate added to it, so Disconnect removes those same
  /// delegates.
  /// </summary>
  private readonly List<KeyValuePair<EventInfo, Delegate>> _joined = new List<KeyValuePair<EventInfo, Delegate>>();
  private bool Connect()
  {
   IConnectionPointContainer iConnectionPointContainer = _connectionPointContainer as IConnectionPointContainer;
   // An object without connection points (a .NET object of this process) raises .NET events instead.
   if (iConnectionPointContainer == null)
    return Join();
   iConnectionPointContainer.FindConnectionPoint(ref _requestedInterface, out m_oConnectionPoint);
   if (m_oConnectionPoint != null)
   {
    m_oConnectionPoint.Advise(_sinkObject, out m_Cookie);
   }
   iConnectionPointContainer = null;
   // Success needs a positive cookie. When no connection point is found, the cookie stays 0 and
   // false is returned.
   return m_Cookie > 0;
  }
  public ConnectionPointConnector(object sinkObject, object connectionPointContainer, Guid requestedInterface)
  {
   _sinkObject = sinkObject;
   _connectionPointContainer = connectionPointContainer;
   _requestedInterface = requestedInterface;
   if (!this.Connect())
   {
   }
  }
  /// <summary>
  /// Joins each .NET event of the source that has the name of a method of the requested interface to that
  /// method of the sink, its arguments passed on as the method takes them. An event whose arguments do not
  /// fit is left out.
  /// </summary>
  private bool Join()
  {
   // The sink interface is chosen by GUID, not by name; if none matches, nothing is joined.
   Type sinkInterface = Array.Find(_sinkObject.GetType().GetInterfaces(), t => t.GUID == _requestedInterface);
   if (sinkInterface == null || _connectionPointContainer == null)
    return false;
   foreach (EventInfo info in _connectionPointContainer.GetType().GetEvents())
   {
    MethodInfo method = sinkInterface.GetMethod(info.Name);
    if (method == null)
     continue;
    try
    {
     // One parameter per argument of the event's delegate type; for example, (object sender,
     // EventArgs e) gives two.
     ParameterExpression[] args = Array.ConvertAll(info.EventHandlerType.GetMethod("Invoke").GetParameters(), p => Expression.Parameter(p.ParameterType));
     ParameterInfo[] taken = method.GetParameters();
     Expression[] passed = new Expression[args.Length];
     for (int i = 0; i < args.Length; i++)
      passed[i] = Expression.Convert(args[i], taken[i].ParameterType);
     // The call targets the sink typed as the interface, so the interface method is the one
     // invoked.
     Delegate d = Expression.Lambda(info.EventHandlerType, Expression.Call(Expression.Constant(_sinkObject, sinkInterface), method, passed), args).Compile();
     info.AddEventHandler(_connectionPointContainer, d);
     _joined.Add(new KeyValuePair<EventInfo, Delegate>(info, d));
    }
    catch (Exception e)
    {
     Log.AddWarning("ConnectionPointConnector: the event " + info.Name + " is not joined: " + e.Message);
    }
   }
   // Returns false when no event could be joined, the same result as when no interface matched.
   return _joined.Count > 0;
  }
  private void Disconnect()
  {
   foreach (KeyValuePair<EventInfo, Delegate> joined in _joined)
    joined.Key.RemoveEventHandler(_connectionPointContainer, joined.Value);
   _joined.Clear();
   if (m_Cookie != 0)
   {
    try
    {
     // Errors from Unadvise are ignored, so the cookie is still reset and Dispose can finish.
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
   // Once the fields are cleared, a second Dispose finds an empty join list and a zero cookie, so
   // it does nothing further.
   Disconnect();
   _sinkObject = null;
   _connectionPointContainer = null;
   _requestedInterface = Guid.Empty;
  }
 }
}
