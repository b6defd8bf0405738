' Stand-in for the network lock server and the locks it serves, which cannot be had here. It listens
' on loopback at the port given as its argument (default 8074), takes the account and the locks from
' LockServer.txt beside it, and keeps each lock's memory while it runs. It speaks the line protocol
' of the component stand-in (stubs/NovinAfzarNT): a request is a line of escaped fields joined by
' tabs; the answer is "0<TAB>result", or "ErrNo<TAB>description".
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Threading

Module Program
    Private Class Lock
        Public Serial, Version, PID, VID As String
        Public NET As Integer
        Public Password(), Key(), Memory() As Byte
    End Class

    Private Class LockError
        Inherits Exception
        Public ReadOnly ErrNo As Integer
        Public Sub New(ByVal number As Integer, ByVal description As String)
            MyBase.New(description)
            ErrNo = number
        End Sub
    End Class

    Private ReadOnly Settings As New Dictionary(Of String, String)
    Private ReadOnly Locks As New List(Of Lock)

    Sub Main(ByVal args() As String)
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LockServer.txt"))
            If line.StartsWith("#") OrElse Not line.Contains("=") Then Continue For
            Dim name As String = line.Substring(0, line.IndexOf("="c)), value As String = line.Substring(line.IndexOf("="c) + 1)
            If name <> "lock" Then
                Settings(name) = value
                Continue For
            End If
            Dim f() As String = value.Split(";"c)
            Locks.Add(New Lock With {.Serial = f(0), .Version = f(1), .Memory = New Byte(CInt(f(2)) - 1) {}, .PID = f(3),
                .NET = CInt(f(4)), .VID = f(5), .Password = Enumerable.Range(0, 16).Select(Function(i) If(i < f(6).Length, CByte(AscW(f(6)(i))), CByte(0))).ToArray(),
                .Key = Enumerable.Range(0, 16).Select(Function(i) Convert.ToByte(f(7).Substring(2 * i, 2), 16)).ToArray()})
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, If(args.Length > 0, CInt(args(0)), 8074))
        listener.Start()
        Console.WriteLine("Lock server stand-in listening on " & listener.LocalEndpoint.ToString())
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim session As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    ' One client's session: whether it has logged in and which lock it has selected.
    Private Sub Serve(ByVal client As TcpClient)
        Dim loggedIn As Boolean = False
        Dim selected As Lock = Nothing
        Using client
            Dim reader As New StreamReader(client.GetStream())
            Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbLf}
            Dim line As String = reader.ReadLine()
            While line IsNot Nothing
                Dim answer As String
                Try
                    answer = "0" & vbTab & Uri.EscapeDataString(Run(line.Split(ControlChars.Tab).Select(AddressOf Uri.UnescapeDataString).ToArray(), loggedIn, selected))
                Catch ex As LockError
                    answer = ex.ErrNo & vbTab & Uri.EscapeDataString(ex.Message)
                Catch ex As Exception
                    answer = &H87 & vbTab & Uri.EscapeDataString("Bad request: " & ex.Message)
                End Try
                writer.WriteLine(answer)
                line = reader.ReadLine()
            End While
        End Using
    End Sub

    Private Function Run(ByVal f() As String, ByRef loggedIn As Boolean, ByRef selected As Lock) As String
        If f(0) = "LOGIN" Then
            loggedIn = f(1) = Settings("user") AndAlso f(2) = Settings("password")
            If Not loggedIn Then Throw New LockError(&H81, "Wrong user name or password")
            Return ""
        End If
        If Not loggedIn Then Throw New LockError(&H82, "Not logged in")
        Select Case f(0)
            Case "LOGOUT"
                loggedIn = False
                selected = Nothing
                Return ""
            Case "DEVICES"
                Return String.Join(",", Locks.Select(Function(l) l.Serial))
            Case "SELECT"
                selected = Locks.Find(Function(l) l.Serial = f(1))
                If selected Is Nothing Then Throw New LockError(&H83, "No lock with serial " & f(1))
                Return ""
        End Select
        If selected Is Nothing Then Throw New LockError(&H84, "No device selected")
        Select Case f(0)
            Case "READY"
                Return ""
            Case "SERIAL"
                Return selected.Serial
            Case "VERSION"
                Return selected.Version
            Case "MEMORYSIZE"
                Return selected.Memory.Length.ToString()
            Case "NET"
                Return selected.NET.ToString()
        End Select
        If f(1) <> selected.VID OrElse Not Bytes(f(2)).SequenceEqual(selected.Password) Then Throw New LockError(&H85, "Wrong VID or password")
        Select Case f(0)
            Case "PID"
                Return selected.PID
            Case "SETBYTE"
                selected.Memory(Address(selected, f(3), 1)) = CByte(f(4))
                Return ""
            Case "GETBYTE"
                Return selected.Memory(Address(selected, f(3), 1)).ToString()
            Case "SETBLOCK"
                Dim start As Integer = Address(selected, f(3), CInt(f(4)))
                For i As Integer = 0 To CInt(f(4)) - 1
                    selected.Memory(start + i) = CByte(AscW(If(i < f(5).Length, f(5)(i), f(6)(0))))
                Next
                Return ""
            Case "GETBLOCK"
                Return New String(selected.Memory.Skip(Address(selected, f(3), CInt(f(4)))).Take(CInt(f(4))).Select(Function(b) ChrW(b)).ToArray())
            Case "ENCRYPT", "DECRYPT"
                Return String.Join(".", Crypt(selected.Key, Bytes(f(3)), CInt(f(4)), f(0) = "ENCRYPT"))
        End Select
        Throw New LockError(&H87, "Unknown request " & f(0))
    End Function

    ' The start address, when length bytes from it lie inside the lock's memory.
    Private Function Address(ByVal lock As Lock, ByVal start As String, ByVal length As Integer) As Integer
        If CInt(start) < 0 OrElse length < 0 OrElse CInt(start) + length > lock.Memory.Length Then
            Throw New LockError(&H86, "Address outside the lock's memory of " & lock.Memory.Length & " bytes")
        End If
        Return CInt(start)
    End Function

    ' The bytes of a delimited string, such as "65.66.0".
    Private Function Bytes(ByVal delimited As String) As Byte()
        Return delimited.Split("."c).Select(Function(b) CByte(b)).ToArray()
    End Function

    ' The 16-byte block, encrypted or decrypted the given number of times with AES-128.
    Private Function Crypt(ByVal key() As Byte, ByVal block() As Byte, ByVal times As Integer, ByVal encrypt As Boolean) As Byte()
        If block.Length <> 16 Then Throw New LockError(&H87, "The block must have 16 bytes")
        Using cipher As Aes = Aes.Create()
            cipher.Key = key
            cipher.Mode = CipherMode.ECB
            cipher.Padding = PaddingMode.None
            Using transform As ICryptoTransform = If(encrypt, cipher.CreateEncryptor(), cipher.CreateDecryptor())
                For i As Integer = 1 To times
                    transform.TransformBlock(block, 0, 16, block, 0)
                Next
            End Using
        End Using
        Return block
    End Function
End Module
