' Declares a COM event interface, dispatched through IDispatch, that lorsadexDMS_Interop names as
' its event source; its one event carries a single string.
Imports System.Runtime.InteropServices
Namespace Interop
<InterfaceType(ComInterfaceType.InterfaceIsIDispatch), ComVisible(True)> _
Public Interface IHelloWorldFormEventSink

   Sub SampleEvent(ByVal sampleEventText As String)

End Interface
End Namespace
