Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports Xunit

' Starts the lock-server stand-in on a free loopback port for the tests.
Public Class LockServerFixture
    Implements IDisposable

    ''' <summary>
    ''' FreePort runs as a field initializer, before the constructor body, so the port is chosen
    ''' before the server process is started with it as its argument.
    ''' </summary>
    Public ReadOnly Port As Integer = FreePort()
    Private ReadOnly server As Process

    Public Sub New()
        ' LockServer.exe is taken from the test output folder, and its standard output is
        ' redirected so that the next line can read it.
        server = Process.Start(New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LockServer.exe"), Port.ToString()) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server prints its first line only after listener.Start, so waiting for that line
        ' keeps any test from connecting before the port is listening.
        server.StandardOutput.ReadLine()
    End Sub

    Public Shared Function FreePort() As Integer
        ' Port 0 makes the system pick an unused port, which is read back and then released;
        ' BadPortIsRefused also uses such a port as one that nobody listens on.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit shares this fixture across the whole class, so every test talks to one server, and
        ' memory written by one test stays in the locks until the process is killed here.
        server.Kill()
    End Sub
End Class

' Drives the main window through its controls, against the lock-server stand-in. Its two locks, as
' LockServer.txt sets them: 11110001 (memory 128, PID 4660, NET 0) and 22220002 (version 3.0,
' memory 256, PID 22136, NET 5).
Public Class FrmMainTests
    Implements IClassFixture(Of LockServerFixture), IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh window while sharing
    ''' the server.
    ''' </summary>
    Private ReadOnly form As New frmMain()
    Private ReadOnly port As Integer

    Public Sub New(ByVal server As LockServerFixture)
        port = server.Port
        ' Show puts the form into Application.OpenForms, which Click relies on to tell the main
        ' window from a message box.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Find(ByVal name As String) As Control
        ' The search descends into tab pages; indexing with (0) throws when no control has the
        ' name.
        Return form.Controls.Find(name, True)(0)
    End Function

    ' Pumps messages, so that the status timer ticks, until the condition holds.
    Private Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        ' A ten-second deadline stops the loop, and the Assert after it makes a timeout fail the
        ' test instead of hanging.
        While Not condition() AndAlso DateTime.Now < deadline
            ' The test runs on the form's thread, so DoEvents is what lets the form's timer ticks
            ' and other queued messages run.
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Assert.True(condition())
    End Sub

    ' Clicks the button, on its tab as a user does; returns the text of the message box that it
    ' shows, which it closes, or "".
    Private Function Click(ByVal button As String) As String
        Dim message As String = ""
        Dim page As TabPage = TryCast(Find(button).Parent, TabPage)
        ' Buttons on a tab page are clicked with their page selected first, as a user would have
        ' it.
        If page IsNot Nothing Then CType(Find("tabControl1"), TabControl).SelectedTab = page
        ' PerformClick runs the handler synchronously, and a modal box blocks until it closes; the
        ' ticks of this timer still arrive through the box's own message loop, so the box can be
        ' found and closed every 50 ms.
        Using closer As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    ' Any open form other than the main window is taken to be the message box.
                    Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                    If box Is Nothing Then Return
                    ' This requires the box's form type to have a non-public instance field named
                    ' msgbox_text; without one, GetField gives Nothing and GetValue throws.
                    message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    box.Close()
                End Sub
            closer.Start()
            CType(Find(button), Button).PerformClick()
        End Using
        ' When the handler showed no box before PerformClick returned, message stays "".
        Return message
    End Function

    ''' <summary>
    ''' When portText is Nothing, the fixture's port is used; tests pass other text to reach the
    ''' form's port checks.
    ''' </summary>
    Private Function Login(Optional ByVal user As String = "user", Optional ByVal portText As String = Nothing) As String
        Find("txtUserName").Text = user
        Find("txtPort").Text = If(portText, port.ToString())
        Return Click("btnConnect")
    End Function

    Private Sub SelectLock(ByVal index As Integer, ByVal vid As String, ByVal password As String)
        Assert.Equal("", Login())
        Dim devices As ComboBox = CType(Find("cbxDevs"), ComboBox)
        ' Both locks must be listed before an index can be selected.
        WaitFor(Function() devices.Items.Count = 2)
        devices.SelectedIndex = index
        WaitFor(Function() Find("lblStatus").Text.Trim() = "NovinNETLock is ready.")
        ' VID and password are set after the lock is ready, so that every later button sends them.
        Find("txtVID").Text = vid
        Find("txtPWD").Text = password
    End Sub

    <Fact>
    Public Sub LoginListsBothLocksAndSelectingOneMakesItReady()
        Assert.Equal("", Login())
        Dim devices As ComboBox = CType(Find("cbxDevs"), ComboBox)
        WaitFor(Function() devices.Items.Count = 2)
        ' The server's DEVICES answer joins the locks in the order they were read, so this order
        ' follows the lock lines of LockServer.txt.
        Assert.Equal({"11110001", "22220002"}, devices.Items.Cast(Of String)())
        Assert.False(Find("btnConnect").Enabled)
        WaitFor(Function() Find("lblStatus").Text.Trim() = "Conneced but no device selected!")
        devices.SelectedIndex = 1
        WaitFor(Function() Find("lblStatus").Text.Trim() = "NovinNETLock is ready.")
    End Sub

    <Fact>
    Public Sub LogoutLetsTheUserLogInAgain()
        Assert.Equal("", Login())
        Click("btnDisconnect")
        Assert.True(Find("btnConnect").Enabled)
        Assert.False(Find("btnDisconnect").Enabled)
        WaitFor(Function() Find("lblStatus").Text.Trim() = "Not logged in")
        Assert.Equal("", Login())
        WaitFor(Function() CType(Find("cbxDevs"), ComboBox).Items.Count = 2)
    End Sub

    <Fact>
    Public Sub SerialVersionAndMemorySizeAreTheSelectedLocks()
        ' Empty VID and password are enough, because the server answers SERIAL, VERSION,
        ' MEMORYSIZE and NET before it checks VID and password.
        SelectLock(1, "", "")
        Click("btnGetSerial")
        Click("btnGetVersion")
        Click("btnGetMemorySize")
        Assert.Equal({"22220002", "3.0", "256"}, {Find("lblSerial").Text, Find("lblVersion").Text, Find("lblMemorySize").Text})
    End Sub

    <Fact>
    Public Sub PidNeedsTheLocksVidAndPassword()
        SelectLock(0, "111.222.333.444", "first-secret")
        ' PID comes after that check, so the VID must match and the password's bytes must equal
        ' the lock's 16-byte Password.
        Assert.Equal("", Click("btnGetPID"))
        Assert.Equal("4660", Find("lblPID").Text)
    End Sub

    <Fact>
    Public Sub NetShowsUnlimitedOrTheUserLimit()
        SelectLock(0, "", "")
        Click("btnGetNET")
        Assert.Equal("Unlimited User", Find("lblNET").Text)
        ' No wait for the ready status follows here; the second NET request must reach lock 1
        ' through this selection.
        CType(Find("cbxDevs"), ComboBox).SelectedIndex = 1
        Click("btnGetNET")
        Assert.Equal("5", Find("lblNET").Text)
    End Sub

    <Fact>
    Public Sub DataByteWrittenAsDecimalReadsBackAsCharacter()
        SelectLock(0, "111.222.333.444", "first-secret")
        CType(Find("rdbDecimal"), RadioButton).Checked = True
        Find("txtAddress").Text = "10"
        ' 65 goes to address 10 of lock 0's 128 bytes; read back in character mode it gives "A",
        ' whose code is 65.
        Find("txtSetDataByte").Text = "65"
        Assert.Equal("", Click("btnSetDataByte"))
        CType(Find("rdbCharacter"), RadioButton).Checked = True
        Assert.Equal("", Click("btnGetDataByte"))
        Assert.Equal("A", Find("lblGetDataByte").Text)
        ' 300 does not fit in a byte, so the form's own error is expected rather than a server
        ' error.
        Find("txtSetDataByte").Text = "300"
        Assert.Equal("Error: invalid address or data byte", Click("btnSetDataByte"))
        ' "1O" ends in the letter O, not a zero, so the address cannot be parsed.
        Find("txtAddress").Text = "1O"
        Assert.Equal("Error: invalid address", Click("btnGetDataByte"))
    End Sub

    <Fact>
    Public Sub DataBlockReadsBackPaddedToItsLength()
        SelectLock(1, "555.666.777.888", "second-secret")
        ' 200 + 8 = 208 lies within lock 1's 256 bytes; the server writes "abc" and fills the
        ' other 5 bytes with the first character of the pad field, which comes back here as
        ' spaces.
        Find("txtSAddress").Text = "200"
        Find("txtDataLen").Text = "8"
        Find("txtSetDataBlock").Text = "abc"
        Assert.Equal("", Click("btnSetDataBlock"))
        Assert.Equal("", Click("btnGetDataBlock"))
        Assert.Equal("abc     ", Find("lblGetDataBlock").Text)
        Find("txtDataLen").Text = "8b"
        Assert.Equal("Error: invalid start address or length", Click("btnSetDataBlock"))
        Assert.Equal("Error: invalid start address or length", Click("btnGetDataBlock"))
    End Sub

    <Fact>
    Public Sub EncryptThenDecryptGivesTheTextBack()
        SelectLock(1, "555.666.777.888", "second-secret")
        ' The server applies AES-128 in ECB mode to the 16-byte block three times, and decryption
        ' applies three inverse passes, so the text comes back.
        Find("txtRepetition").Text = "3"
        Find("txtPData").Text = "Hello lock"
        Assert.Equal("", Click("btnGetEncryption"))
        Dim cipher As String = Find("txtCData").Text
        ' The block is always 16 bytes, so the cipher text is 16 dot-separated numbers.
        Assert.Equal(16, cipher.Split("."c).Length)
        ' These are the codes of "Hello lock" padded with zeros to 16; the encrypted text must
        ' differ from them.
        Assert.NotEqual("72.101.108.108.111.32.108.111.99.107.0.0.0.0.0.0", cipher)
        Find("txtPData").Text = ""
        Assert.Equal("", Click("btnGetDecryption"))
        ' The zero padding must not show in the text box.
        Assert.Equal("Hello lock", Find("txtPData").Text)
        Find("txtRepetition").Text = "x"
        Assert.Equal("Error: invalid repetition", Click("btnGetEncryption"))
        Assert.Equal("Error: invalid repetition", Click("btnGetDecryption"))
    End Sub

    <Fact>
    Public Sub WrongAccountIsRefused()
        ' LOGIN fails the server's account check and returns error &H81, whose description is
        ' shown after "Error: ".
        Assert.Equal("Error: Wrong user name or password", Login("nobody"))
        Assert.True(Find("btnConnect").Enabled)
    End Sub

    <Fact>
    Public Sub BadPortIsRefused()
        ' 99999 is above the largest TCP port, 65535, so the form refuses it itself; its message
        ' ends with a space.
        Assert.Equal("Error: invalid port number ", Login(portText:="99999"))
        ' No server listens on the port just released by FreePort, so the connection fails with
        ' the "Cannot connect to host:port" description.
        Assert.StartsWith("Error: Cannot connect to 127.0.0.1:", Login(portText:=LockServerFixture.FreePort().ToString()))
        Assert.True(Find("btnConnect").Enabled)
    End Sub

    <Fact>
    Public Sub WrongLockPasswordIsRefused()
        SelectLock(0, "111.222.333.444", "second-secret")
        ' Lock 0 with lock 1's password fails the password comparison, giving error &H85, that is
        ' 133.
        Assert.Equal("Error number 133 occured!" & vbCrLf & "Wrong VID or password", Click("btnGetPID"))
    End Sub

    <Fact>
    Public Sub AddressesOutsideTheMemoryAreRefused()
        SelectLock(0, "111.222.333.444", "first-secret")
        Find("txtAddress").Text = "128"
        ' Address 128 with a length of 1 needs 128 + 1 = 129 bytes, more than lock 0's 128.
        Assert.Contains("Address outside the lock's memory of 128 bytes", Click("btnGetDataByte"))
        Find("txtSAddress").Text = "120"
        Find("txtDataLen").Text = "9"
        ' 120 + 9 = 129 > 128, so the block write is refused before any byte is written.
        Assert.Contains("Address outside the lock's memory of 128 bytes", Click("btnSetDataBlock"))
    End Sub
End Class
