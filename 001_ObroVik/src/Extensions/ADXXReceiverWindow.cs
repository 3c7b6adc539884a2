using System;
using System.Collections.Generic;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Messages the framework sends itself; numbers in the application range (WM_APP and up).
 /// </summary>
 internal enum SubclassMessages : int
 {
  msgAdxCloseButtonClick = 0x8000 + 0x0101,
  msgHostVisibleChanging = 0x8000 + 0x0102,
  msgAdxCommand = 0x8000 + 0x0103
 }

 internal delegate IntPtr ADXMessageHandler(IntPtr wParam, IntPtr lParam);

 /// <summary>
 /// A message and the method that handles it.
 /// </summary>
 internal sealed class ADXMessageReceiver
 {
  internal ADXMessageReceiver(SubclassMessages message, ADXMessageHandler handler)
  {
   Message = message;
   Handler = handler;
  }
  internal SubclassMessages Message { get; private set; }
  internal ADXMessageHandler Handler { get; private set; }
 }

 internal static class SubclassMessagesExtensions
 {
  internal static ADXMessageReceiver GetReceiver(this SubclassMessages message, ADXMessageHandler handler)
  {
   return new ADXMessageReceiver(message, handler);
  }
 }

 /// <summary>
 /// Receives the framework's own messages and hands each to its receiver. Without Win32 there is no
 /// message-only window (Handle is zero) and no message is sent to it, so the receivers are only kept.
 /// </summary>
 internal class ADXXReceiverWindow : IDisposable
 {
  private Dictionary<SubclassMessages, ADXMessageReceiver> receivers = new Dictionary<SubclassMessages, ADXMessageReceiver>();

  public ADXXReceiverWindow(string caption)
  {
  }

  public IntPtr Handle
  {
   get { return IntPtr.Zero; }
  }

  public void AddMessage(ADXMessageReceiver receiver)
  {
   receivers[receiver.Message] = receiver;
  }

  public void Dispose()
  {
   receivers.Clear();
  }
 }
}
