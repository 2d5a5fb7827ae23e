' Plain stand-in for VISA instrument I/O (Ivi.Visa.Interop), which cannot be had here. No test
' instrument is attached to these machines: opening any resource fails as VISA does when the
' resource does not answer, so the program's own "Open failed" paths run. Nothing here touches
' the network.
Imports System.Runtime.InteropServices

Namespace Ivi.Visa.Interop

    ''' <summary>An open session to an instrument.</summary>
    Public Interface IMessage
    End Interface

    Public Interface ResourceManager
        Function Open(ByVal ResourceName As String) As IMessage
    End Interface

    Public Class ResourceManagerClass
        Implements ResourceManager

        ''' <summary>VI_ERROR_RSRC_NFOUND: nothing answers at this address.</summary>
        Public Function Open(ByVal ResourceName As String) As IMessage Implements ResourceManager.Open
            Throw New COMException("VI_ERROR_RSRC_NFOUND: Insufficient location information or the requested device or resource is not present in the system (" & ResourceName & ")", &HBFFF0011)
        End Function
    End Class

    Public Interface FormattedIO488
        Property IO As IMessage
        Sub WriteString(ByVal data As String, ByVal flushAndEND As Boolean)
        Function ReadString() As String
    End Interface

    Public Class FormattedIO488Class
        Implements FormattedIO488

        Public Property IO As IMessage Implements FormattedIO488.IO

        Public Sub WriteString(ByVal data As String, ByVal flushAndEND As Boolean) Implements FormattedIO488.WriteString
            If IO Is Nothing Then Throw New COMException("VI_ERROR_INV_SESSION: no session is open", &HBFFF000E)
        End Sub

        Public Function ReadString() As String Implements FormattedIO488.ReadString
            Throw New COMException("VI_ERROR_INV_SESSION: no session is open", &HBFFF000E)
        End Function
    End Class

End Namespace
