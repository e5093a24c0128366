' Stand-in for WMI's device list, which GetCommPorts reads through GetObject("winmgmts:...").
' Mono has no COM, so this module, compiled into the program only when it is not built on
' Windows, gives the GetObject that the call binds to. Its device list holds one USB-to-UART
' device per path named in MODEL430_PORTS (paths separated by ":") that exists.

Imports System.Collections.Generic

''' <summary>
''' Answers GetObject for the WMI moniker with a service that lists the controller ports.
''' </summary>
Public Module WmiService

    Public Function GetObject(ByVal pathName As String) As Object
        Return New WmiDeviceService()
    End Function

    ''' <summary>
    ''' The service; ExecQuery returns the devices, whatever the query.
    ''' </summary>
    Public Class WmiDeviceService
        Public Function ExecQuery(ByVal query As String) As Object
            Dim devices As New List(Of WmiDevice)
            For Each path As String In (If(Environment.GetEnvironmentVariable("MODEL430_PORTS"), "")).Split(":"c)
                If path <> "" AndAlso IO.File.Exists(path) Then
                    devices.Add(New WmiDevice With {.Description = "CCS USB to UART", .Name = "CCS USB to UART (" & path & ")"})
                End If
            Next
            Return devices
        End Function
    End Class

    ''' <summary>
    ''' One Win32_PnPEntity: GetCommPorts reads the port from the end of Name, "(COM8)".
    ''' </summary>
    Public Class WmiDevice
        Public Property Description As String
        Public Property Name As String
    End Class
End Module
