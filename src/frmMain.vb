Public Class frmMain
    Private NL As NovinAfzarNT.WSshell = New NovinAfzarNT.WSshell()
    Private DNpw As String
    Private DNvi As String
    Private DevCnt As Integer

    ' Supporting function, that we use to make DNpassword from normal passwords
    Private Sub MakeDNparam()
        ' The password is converted to the component's delimited form with a length of 16 and "."
        ' as separator. The VID is passed as typed. Both are re-read from the text boxes, so call
        ' this before each key operation to pick up the user's current input.
        DNpw = NL.ConvStringToDelimiteredString(txtPWD.Text, 16, ".")
        DNvi = txtVID.Text
    End Sub

    ' Showing error messages if they happened
    Private Sub showerror()
        ' ErrNo holds the result of the last component call only, so call this directly after the
        ' call being checked.
        If NL.ErrNo <> 0 Then
            MessageBox.Show("Error number " + NL.ErrNo.ToString() + " occured!" + ControlChars.CrLf + NL.ErrDescr)
        End If
    End Sub

    ' Getting the Serial number
    Private Sub btnGetSerial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetSerial.Click
        lblSerial.Text = NL.GetSerial()
        showerror()
    End Sub

    ' This function only initialize NovinLock windows COM Component.
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        NL.init()
    End Sub

    ' This timer is useful for getting statuses
    Private Sub tmrStatus_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrStatus.Tick
        NL.GetDeviceReady()

        Dim s As String
        Dim i As Integer

        ' The list is rebuilt only when the device count changes. DevCnt starts at 0, so it is
        ' first filled once a device appears.
        If NL.GetDeviceCount() <> DevCnt Then
            DevCnt = NL.GetDeviceCount()
            cbxDevs.Items.Clear()
            NL.GetFirstDevice()

            ' Enumeration ends when GetFirstDevice or GetNextDevice sets a nonzero ErrNo. This
            ' leaves ErrNo set after the loop.
            While NL.ErrNo = 0
                cbxDevs.Items.Add(NL.DeviceSerial)
                NL.GetNextDevice()
            End While
        End If


        ' Called again so the status below reads a fresh ErrNo instead of the one left by the
        ' enumeration loop.
        NL.GetDeviceReady()
        i = NL.ErrNo
        If i = 0 Then
            lblStatus.ImageIndex = 1
            s = "      NovinNETLock is ready."
        ElseIf i = &H84 Then
            ' Just can logout
            lblStatus.ImageIndex = 0
            s = "      Conneced but no device selected!"
        Else
            lblStatus.ImageIndex = 0
            s = "      " + NL.ErrDescr
        End If

        lblStatus.Text = s
    End Sub

    ' Getting the Version number
    Private Sub btnGetVersion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetVersion.Click
        lblVersion.Text = NL.GetVersion()
        showerror()
    End Sub

    ' Getting the Memory size
    Private Sub btnGetMemorySize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetMemorySize.Click
        lblMemorySize.Text = NL.GetMemorySize().ToString()
        showerror()
    End Sub

    ' Getting the NET that is maximum user in network
    Private Sub btnGetNET_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetNET.Click
        Dim n As UInt16
        MakeDNparam()
        ' 0 means no user limit and &H100 means network use is off. Any other value is the user
        ' limit.
        n = CUShort(NL.GetNET())

        If 0 = n Then
            lblNET.Text = "Unlimited User"
        ElseIf &H100 = n Then
            lblNET.Text = "Net is disable"
        Else
            lblNET.Text = n.ToString()
        End If

        showerror()
    End Sub

    ' GetPID is the PID (Product ID)
    Private Sub btnGetPID_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetPID.Click
        MakeDNparam()
        lblPID.Text = NL.GetPID(DNvi, DNpw)
        showerror()
    End Sub

    ' GetCNET returns the current network users
    Private Sub btnGetCNET_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ' Set the number of MaxLength based on the type
    Private Sub rdbDecimal_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbDecimal.CheckedChanged
        txtSetDataByte.MaxLength = 3
    End Sub

    Private Sub rdbCharacter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdbCharacter.CheckedChanged
        txtSetDataByte.MaxLength = 1
    End Sub

    ' Byte writing to NovinNETLock
    ' Each byte determine by the unique location, we called it address.
    Private Sub btnSetDataByte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetDataByte.Click
        Dim i As Byte
        Dim a As UInt16
        ' Both fields are required. In decimal mode the text must parse as 0 to 255. In character
        ' mode it must be exactly one character with a code up to 255.
        If txtAddress.Text = "" Or txtSetDataByte.Text = "" Then
            Return
        End If

        Try
            If rdbDecimal.Checked Then
                i = Convert.ToByte(txtSetDataByte.Text)
            Else
                i = Convert.ToByte(Convert.ToChar(txtSetDataByte.Text))
            End If
            a = Convert.ToUInt16(txtAddress.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid address or data byte")
            Return
        End Try

        MakeDNparam()
        NL.SetDataByte(DNvi, DNpw, a, i)
        showerror()
    End Sub

    ' Byte reading from NovinNETLock
    Private Sub btnGetDataByte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetDataByte.Click
        Dim n As Byte
        Dim i As Char
        Dim a As UInt16
        If txtAddress.Text = "" Then
            Return
        End If
        Try
            a = Convert.ToUInt16(txtAddress.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid address")
            Return
        End Try
        MakeDNparam()
        n = NL.GetDataByte(DNvi, DNpw, a)
        ' The label is updated only on success; on failure it keeps its previous text.
        If NL.ErrNo = 0 Then
            If rdbDecimal.Checked Then
                lblGetDataByte.Text = n.ToString()
            Else
                ' The byte value becomes the character with that code, for example 65 shows "A".
                i = Convert.ToChar(n)
                lblGetDataByte.Text = i.ToString()
            End If
        End If
        showerror()
    End Sub

    ' Set string to NovinNETLock start from unique location (start address) In this VB.NET version. We just implemented ASCII
    Private Sub btnSetDataBlock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetDataBlock.Click
        Dim a As UInt16
        Dim n As UInt16
        If txtSAddress.Text = "" Or txtDataLen.Text = "" Then Return
        Try
            a = Convert.ToUInt16(txtSAddress.Text)
            n = Convert.ToUInt16(txtDataLen.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid start address or length")
            Return
        End Try

        MakeDNparam()
        NL.SetDataBlockStr(DNvi, DNpw, a, n, txtSetDataBlock.Text, " ")
        showerror()
    End Sub

    ' String reading from NovinNETLock start from start address. size of read bytes is indicated by length parameter
    Private Sub btnGetDataBlock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetDataBlock.Click
        Dim s As String
        Dim a As UInt16
        Dim n As UInt16

        If txtSAddress.Text = "" Or txtDataLen.Text = "" Then
            Return
        End If
        Try
            a = Convert.ToUInt16(txtSAddress.Text)
            n = Convert.ToUInt16(txtDataLen.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid start address or length")
            Return
        End Try

        MakeDNparam()
        s = NL.GetDataBlockStr(DNvi, DNpw, a, n)
        ' Cleared first so a failed read shows an empty box rather than old data.
        lblGetDataBlock.Text = ""
        If NL.ErrNo = 0 Then
            lblGetDataBlock.Text = s
        End If

        showerror()
    End Sub

    ' Encryption and Decryption based on AES host 
    Private Sub btnGetEncryption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetEncryption.Click
        Dim c As String
        Dim d As String
        Dim r As UInt16

        If txtRepetition.Text = "" Then
            Return
        End If
        ' Make sure that we have VID for this operation.
        If txtVID.Text = "" Then
            Return
        End If
        Try
            r = Convert.ToUInt16(txtRepetition.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid repetition")
            Return
        End Try
        MakeDNparam()
        ' The plain text goes through the same 16-long, "." delimited conversion as the password.
        ' Decryption reverses it with ConvDelimiteredStringToString, so both sides must use the
        ' same length and separator.
        d = NL.ConvStringToDelimiteredString(txtPData.Text, 16, ".")
        ' Decryption must use the same repetition count to get the text back.
        c = NL.GetEncryption(DNvi, DNpw, d, r)

        ' Previously get encryption VData, now we wants show it.
        txtCData.Text = ""
        If NL.ErrNo = 0 Then
            txtCData.Text = c
        End If

        showerror()
    End Sub

    Private Sub btnGetDecryption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetDecryption.Click
        Dim c As String
        Dim d As String
        Dim r As UInt16
        If txtRepetition.Text = "" Then
            Return
        End If
        ' Make sure that we have VID for this operation.
        If txtVID.Text = "" Then
            Return
        End If
        Try
            r = Convert.ToUInt16(txtRepetition.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid repetition")
            Return
        End Try
        MakeDNparam()
        c = txtCData.Text
        d = NL.GetDecryption(DNvi, DNpw, c, r)

        ' Previously get decryption VData, now we wants show important point is
        ' the VData is variant data.
        txtPData.Text = ""
        If NL.ErrNo = 0 Then
            txtPData.Text = NL.ConvDelimiteredStringToString(d, 16, ".")
        End If

        showerror()
    End Sub

    ' For login, I used 'user' for the both fields. You should change this in your program!
    Private Sub btnConnect_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        tmrStatus.Enabled = False

        NL.Host = txtHost.Text
        Try
            NL.Port = Convert.ToUInt16(txtPort.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid port number")
            Return
        End Try

        NL.Login(txtUserName.Text, txtPassword.Text)

        If NL.ErrNo <> 0 Then
            MessageBox.Show("Error: " + NL.ErrDescr)
        Else
            tmrStatus.Enabled = True
        End If
    End Sub

    Private Sub btnDisconnect_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        NL.Logout()
    End Sub

    Private Sub cbxDevs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDevs.SelectedIndexChanged
        ' Clearing the list on a device-count change leaves no item selected.
        If cbxDevs.SelectedIndex < 0 Then Return
        NL.SelectDevice(cbxDevs.Items(cbxDevs.SelectedIndex).ToString())
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        ' Ticks are held off while logging in. A modal message box still dispatches timer ticks,
        ' and each tick replaces ErrNo.
        tmrStatus.Enabled = False
        NL.Host = txtHost.Text
        Try
            NL.Port = Convert.ToUInt16(txtPort.Text)
        Catch ex As Exception
            MessageBox.Show("Error: invalid port number ")
            Return
        End Try

        NL.Login(txtUserName.Text, txtPassword.Text)

        If NL.ErrNo <> 0 Then
            MessageBox.Show("Error: " + NL.ErrDescr)
        Else
            ' Login stays disabled after success so the session is not opened twice.
            btnConnect.Enabled = False
            btnDisconnect.Enabled = True

        End If
        tmrStatus.Enabled = True
    End Sub

    Private Sub btnDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnect.Click
        NL.Logout()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
    End Sub

End Class
