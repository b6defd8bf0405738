' Stand-in for the lock component, which on Windows is a COM class and cannot be had here. It holds
' only what the sample's window calls. It is a network client of the lock server at Host:Port (here
' the stand-in in stubs/LockServer): each call sends one line, its escaped fields joined by tabs,
' and reads one line back, "ErrNo<TAB>result" when ErrNo is 0, else "ErrNo<TAB>description".
Imports System.IO
Imports System.Net.Sockets

Public Class WSshell
    Private Const ErrConnection As Integer = &H80
    Private Const ErrNotLoggedIn As Integer = &H82
    Private Const ErrNoMoreDevices As Integer = &H88

    Public Property Host As String
    Public Property Port As Integer
    Public Property ErrNo As Integer
    Public Property ErrDescr As String = ""
    Public Property DeviceSerial As String = ""

    Private client As TcpClient
    Private reader As StreamReader
    Private writer As StreamWriter
    Private devices As String() = {}
    Private deviceIndex As Integer

    Private Sub SetError(ByVal number As Integer, ByVal description As String)
        ErrNo = number
        ErrDescr = description
    End Sub

    Private Function LoggedIn() As Boolean
        If client Is Nothing Then SetError(ErrNotLoggedIn, "Not logged in")
        Return client IsNot Nothing
    End Function

    ' Sends one request to the server; returns its result, or "" when it fails.
    Private Function Ask(ByVal ParamArray fields() As Object) As String
        If Not LoggedIn() Then Return ""
        Try
            writer.WriteLine(String.Join(vbTab, fields.Select(Function(f) Uri.EscapeDataString(f.ToString()))))
            Dim answer() As String = reader.ReadLine().Split(ControlChars.Tab)
            SetError(CInt(answer(0)), If(answer(0) = "0", "Success", Uri.UnescapeDataString(answer(1))))
            Return If(ErrNo = 0, Uri.UnescapeDataString(answer(1)), "")
        Catch
            Disconnect()
            SetError(ErrConnection, "Connection to the lock server lost")
            Return ""
        End Try
    End Function

    Private Sub Disconnect()
        If client IsNot Nothing Then client.Close()
        client = Nothing
        devices = {}
    End Sub

    Public Sub init()
        SetError(0, "Success")
    End Sub

    Public Sub Login(ByVal user As String, ByVal password As String)
        Disconnect()
        Try
            client = New TcpClient(Host, Port)
        Catch ex As Exception
            SetError(ErrConnection, "Cannot connect to " & Host & ":" & Port & ": " & ex.Message)
            Return
        End Try
        reader = New StreamReader(client.GetStream())
        writer = New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf}
        Ask("LOGIN", user, password)
        If ErrNo <> 0 Then Disconnect()
    End Sub

    Public Sub Logout()
        Ask("LOGOUT")
        Disconnect()
    End Sub

    Private Function ListDevices() As String()
        Return Ask("DEVICES").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function GetDeviceCount() As Integer
        Return ListDevices().Length
    End Function

    Public Sub GetFirstDevice()
        devices = ListDevices()
        deviceIndex = -1
        If ErrNo = 0 Then GetNextDevice()
    End Sub

    Public Sub GetNextDevice()
        If Not LoggedIn() Then Return
        deviceIndex += 1
        If deviceIndex < devices.Length Then
            DeviceSerial = devices(deviceIndex)
            SetError(0, "Success")
        Else
            SetError(ErrNoMoreDevices, "No more devices")
        End If
    End Sub

    Public Sub SelectDevice(ByVal serial As String)
        Ask("SELECT", serial)
    End Sub

    Public Sub GetDeviceReady()
        Ask("READY")
    End Sub

    Public Function GetSerial() As String
        Return Ask("SERIAL")
    End Function

    Public Function GetVersion() As String
        Return Ask("VERSION")
    End Function

    Public Function GetMemorySize() As Integer
        Return CInt(Val(Ask("MEMORYSIZE")))
    End Function

    Public Function GetNET() As Integer
        Return CInt(Val(Ask("NET")))
    End Function

    Public Function GetPID(ByVal vid As String, ByVal password As String) As String
        Return Ask("PID", vid, password)
    End Function

    Public Sub SetDataByte(ByVal vid As String, ByVal password As String, ByVal address As Integer, ByVal value As Byte)
        Ask("SETBYTE", vid, password, address, value)
    End Sub

    Public Function GetDataByte(ByVal vid As String, ByVal password As String, ByVal address As Integer) As Byte
        Return CByte(Val(Ask("GETBYTE", vid, password, address)))
    End Function

    Public Sub SetDataBlockStr(ByVal vid As String, ByVal password As String, ByVal start As Integer, ByVal length As Integer, ByVal text As String, ByVal pad As String)
        Ask("SETBLOCK", vid, password, start, length, text, pad)
    End Sub

    Public Function GetDataBlockStr(ByVal vid As String, ByVal password As String, ByVal start As Integer, ByVal length As Integer) As String
        Return Ask("GETBLOCK", vid, password, start, length)
    End Function

    Public Function GetEncryption(ByVal vid As String, ByVal password As String, ByVal block As String, ByVal times As Integer) As String
        Return Ask("ENCRYPT", vid, password, block, times)
    End Function

    Public Function GetDecryption(ByVal vid As String, ByVal password As String, ByVal block As String, ByVal times As Integer) As String
        Return Ask("DECRYPT", vid, password, block, times)
    End Function

    ' The character codes of text as decimal numbers joined by separator: exactly length of them,
    ' cut at length and padded with 0.
    Public Function ConvStringToDelimiteredString(ByVal text As String, ByVal length As Integer, ByVal separator As String) As String
        SetError(0, "Success")
        Return String.Join(separator, Enumerable.Range(0, length).Select(Function(i) If(i < text.Length, AscW(text(i)), 0)))
    End Function

    ' The text whose character codes are the first length numbers of delimited, without the 0 padding.
    Public Function ConvDelimiteredStringToString(ByVal delimited As String, ByVal length As Integer, ByVal separator As String) As String
        SetError(0, "Success")
        Return New String(Split(delimited, separator).Take(length).Select(Function(code) ChrW(CInt(code))).ToArray()).TrimEnd(ChrW(0))
    End Function
End Class
