<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.lblNET = New System.Windows.Forms.Label
        Me.label13 = New System.Windows.Forms.Label
        Me.btnGetNET = New System.Windows.Forms.Button
        Me.lblPID = New System.Windows.Forms.Label
        Me.label11 = New System.Windows.Forms.Label
        Me.btnGetPID = New System.Windows.Forms.Button
        Me.btnGetSerial = New System.Windows.Forms.Button
        Me.btnGetMemorySize = New System.Windows.Forms.Button
        Me.btnGetVersion = New System.Windows.Forms.Button
        Me.lblSerial = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.lblMemorySize = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.tabPage2 = New System.Windows.Forms.TabPage
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.rdbCharacter = New System.Windows.Forms.RadioButton
        Me.rdbDecimal = New System.Windows.Forms.RadioButton
        Me.btnSetDataByte = New System.Windows.Forms.Button
        Me.txtSetDataByte = New System.Windows.Forms.TextBox
        Me.label6 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.label8 = New System.Windows.Forms.Label
        Me.btnGetDataByte = New System.Windows.Forms.Button
        Me.lblGetDataByte = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.tabPage3 = New System.Windows.Forms.TabPage
        Me.btnGetDataBlock = New System.Windows.Forms.Button
        Me.btnSetDataBlock = New System.Windows.Forms.Button
        Me.label14 = New System.Windows.Forms.Label
        Me.lblGetDataBlock = New System.Windows.Forms.TextBox
        Me.txtSetDataBlock = New System.Windows.Forms.TextBox
        Me.txtDataLen = New System.Windows.Forms.TextBox
        Me.label10 = New System.Windows.Forms.Label
        Me.txtSAddress = New System.Windows.Forms.TextBox
        Me.label3 = New System.Windows.Forms.Label
        Me.label12 = New System.Windows.Forms.Label
        Me.tabPage5 = New System.Windows.Forms.TabPage
        Me.btnGetDecryption = New System.Windows.Forms.Button
        Me.btnGetEncryption = New System.Windows.Forms.Button
        Me.txtCData = New System.Windows.Forms.TextBox
        Me.label19 = New System.Windows.Forms.Label
        Me.txtPData = New System.Windows.Forms.TextBox
        Me.label18 = New System.Windows.Forms.Label
        Me.txtRepetition = New System.Windows.Forms.TextBox
        Me.label17 = New System.Windows.Forms.Label
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label
        Me.groupBox5 = New System.Windows.Forms.GroupBox
        Me.label21 = New System.Windows.Forms.Label
        Me.cbxDevs = New System.Windows.Forms.ComboBox
        Me.txtVID = New System.Windows.Forms.TextBox
        Me.txtPWD = New System.Windows.Forms.TextBox
        Me.label22 = New System.Windows.Forms.Label
        Me.label23 = New System.Windows.Forms.Label
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.label20 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtPort = New System.Windows.Forms.MaskedTextBox
        Me.btnConnect = New System.Windows.Forms.Button
        Me.btnDisconnect = New System.Windows.Forms.Button
        Me.txtHost = New System.Windows.Forms.TextBox
        Me.label16 = New System.Windows.Forms.Label
        Me.label15 = New System.Windows.Forms.Label
        Me.tabControl1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.tabPage2.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.tabPage3.SuspendLayout()
        Me.tabPage5.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Controls.Add(Me.tabPage1)
        Me.tabControl1.Controls.Add(Me.tabPage2)
        Me.tabControl1.Controls.Add(Me.tabPage3)
        Me.tabControl1.Controls.Add(Me.tabPage5)
        Me.tabControl1.ItemSize = New System.Drawing.Size(80, 22)
        Me.tabControl1.Location = New System.Drawing.Point(5, 186)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.Padding = New System.Drawing.Point(12, 3)
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(577, 265)
        Me.tabControl1.TabIndex = 5
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.lblNET)
        Me.tabPage1.Controls.Add(Me.label13)
        Me.tabPage1.Controls.Add(Me.btnGetNET)
        Me.tabPage1.Controls.Add(Me.lblPID)
        Me.tabPage1.Controls.Add(Me.label11)
        Me.tabPage1.Controls.Add(Me.btnGetPID)
        Me.tabPage1.Controls.Add(Me.btnGetSerial)
        Me.tabPage1.Controls.Add(Me.btnGetMemorySize)
        Me.tabPage1.Controls.Add(Me.btnGetVersion)
        Me.tabPage1.Controls.Add(Me.lblSerial)
        Me.tabPage1.Controls.Add(Me.label9)
        Me.tabPage1.Controls.Add(Me.lblMemorySize)
        Me.tabPage1.Controls.Add(Me.label7)
        Me.tabPage1.Controls.Add(Me.lblVersion)
        Me.tabPage1.Controls.Add(Me.label4)
        Me.tabPage1.Location = New System.Drawing.Point(4, 26)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Size = New System.Drawing.Size(569, 235)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "General"
        '
        'lblNET
        '
        Me.lblNET.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNET.Location = New System.Drawing.Point(191, 166)
        Me.lblNET.Name = "lblNET"
        Me.lblNET.Size = New System.Drawing.Size(100, 22)
        Me.lblNET.TabIndex = 14
        Me.lblNET.Text = "-"
        Me.lblNET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label13
        '
        Me.label13.Location = New System.Drawing.Point(18, 165)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(167, 25)
        Me.label13.TabIndex = 13
        Me.label13.Text = "NET (Maximum network users):"
        Me.label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGetNET
        '
        Me.btnGetNET.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetNET.Location = New System.Drawing.Point(297, 164)
        Me.btnGetNET.Name = "btnGetNET"
        Me.btnGetNET.Size = New System.Drawing.Size(100, 27)
        Me.btnGetNET.TabIndex = 4
        Me.btnGetNET.Text = "GetNET"
        '
        'lblPID
        '
        Me.lblPID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPID.Location = New System.Drawing.Point(191, 131)
        Me.lblPID.Name = "lblPID"
        Me.lblPID.Size = New System.Drawing.Size(100, 22)
        Me.lblPID.TabIndex = 11
        Me.lblPID.Text = "-"
        Me.lblPID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label11
        '
        Me.label11.Location = New System.Drawing.Point(95, 130)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(90, 25)
        Me.label11.TabIndex = 10
        Me.label11.Text = "PID (Product ID):"
        Me.label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGetPID
        '
        Me.btnGetPID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetPID.Location = New System.Drawing.Point(297, 129)
        Me.btnGetPID.Name = "btnGetPID"
        Me.btnGetPID.Size = New System.Drawing.Size(100, 27)
        Me.btnGetPID.TabIndex = 3
        Me.btnGetPID.Text = "GetPID"
        '
        'btnGetSerial
        '
        Me.btnGetSerial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetSerial.Location = New System.Drawing.Point(297, 23)
        Me.btnGetSerial.Name = "btnGetSerial"
        Me.btnGetSerial.Size = New System.Drawing.Size(100, 27)
        Me.btnGetSerial.TabIndex = 0
        Me.btnGetSerial.Text = "GetSerial"
        '
        'btnGetMemorySize
        '
        Me.btnGetMemorySize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetMemorySize.Location = New System.Drawing.Point(297, 93)
        Me.btnGetMemorySize.Name = "btnGetMemorySize"
        Me.btnGetMemorySize.Size = New System.Drawing.Size(100, 27)
        Me.btnGetMemorySize.TabIndex = 2
        Me.btnGetMemorySize.Text = "GetMemorySize"
        '
        'btnGetVersion
        '
        Me.btnGetVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetVersion.Location = New System.Drawing.Point(297, 58)
        Me.btnGetVersion.Name = "btnGetVersion"
        Me.btnGetVersion.Size = New System.Drawing.Size(100, 27)
        Me.btnGetVersion.TabIndex = 1
        Me.btnGetVersion.Text = "GetVersion"
        '
        'lblSerial
        '
        Me.lblSerial.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerial.Location = New System.Drawing.Point(191, 25)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(100, 22)
        Me.lblSerial.TabIndex = 8
        Me.lblSerial.Text = "-"
        Me.lblSerial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(105, 24)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(80, 25)
        Me.label9.TabIndex = 7
        Me.label9.Text = "Serial#:"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMemorySize
        '
        Me.lblMemorySize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMemorySize.Location = New System.Drawing.Point(191, 95)
        Me.lblMemorySize.Name = "lblMemorySize"
        Me.lblMemorySize.Size = New System.Drawing.Size(100, 22)
        Me.lblMemorySize.TabIndex = 5
        Me.lblMemorySize.Text = "-"
        Me.lblMemorySize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(105, 94)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(80, 25)
        Me.label7.TabIndex = 4
        Me.label7.Text = "Memory Size:"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersion
        '
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVersion.Location = New System.Drawing.Point(191, 60)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(100, 22)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "-"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(105, 59)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(80, 25)
        Me.label4.TabIndex = 1
        Me.label4.Text = "Version#:"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.groupBox2)
        Me.tabPage2.Controls.Add(Me.btnSetDataByte)
        Me.tabPage2.Controls.Add(Me.txtSetDataByte)
        Me.tabPage2.Controls.Add(Me.label6)
        Me.tabPage2.Controls.Add(Me.txtAddress)
        Me.tabPage2.Controls.Add(Me.label8)
        Me.tabPage2.Controls.Add(Me.btnGetDataByte)
        Me.tabPage2.Controls.Add(Me.lblGetDataByte)
        Me.tabPage2.Controls.Add(Me.label5)
        Me.tabPage2.Location = New System.Drawing.Point(4, 26)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(569, 235)
        Me.tabPage2.TabIndex = 1
        Me.tabPage2.Text = "Data Byte"
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.rdbCharacter)
        Me.groupBox2.Controls.Add(Me.rdbDecimal)
        Me.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox2.Location = New System.Drawing.Point(360, 10)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(195, 50)
        Me.groupBox2.TabIndex = 17
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Data View"
        '
        'rdbCharacter
        '
        Me.rdbCharacter.Checked = True
        Me.rdbCharacter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbCharacter.Location = New System.Drawing.Point(105, 15)
        Me.rdbCharacter.Name = "rdbCharacter"
        Me.rdbCharacter.Size = New System.Drawing.Size(80, 24)
        Me.rdbCharacter.TabIndex = 1
        Me.rdbCharacter.TabStop = True
        Me.rdbCharacter.Text = "Character"
        '
        'rdbDecimal
        '
        Me.rdbDecimal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdbDecimal.Location = New System.Drawing.Point(15, 15)
        Me.rdbDecimal.Name = "rdbDecimal"
        Me.rdbDecimal.Size = New System.Drawing.Size(75, 24)
        Me.rdbDecimal.TabIndex = 0
        Me.rdbDecimal.Text = "Decimal"
        '
        'btnSetDataByte
        '
        Me.btnSetDataByte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetDataByte.Location = New System.Drawing.Point(225, 50)
        Me.btnSetDataByte.Name = "btnSetDataByte"
        Me.btnSetDataByte.Size = New System.Drawing.Size(100, 27)
        Me.btnSetDataByte.TabIndex = 8
        Me.btnSetDataByte.Text = "SetDataByte"
        '
        'txtSetDataByte
        '
        Me.txtSetDataByte.Location = New System.Drawing.Point(120, 53)
        Me.txtSetDataByte.MaxLength = 3
        Me.txtSetDataByte.Name = "txtSetDataByte"
        Me.txtSetDataByte.Size = New System.Drawing.Size(100, 20)
        Me.txtSetDataByte.TabIndex = 16
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(5, 50)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(115, 25)
        Me.label6.TabIndex = 15
        Me.label6.Text = "Data Byte (Write):"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(120, 18)
        Me.txtAddress.MaxLength = 3
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(100, 20)
        Me.txtAddress.TabIndex = 14
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(3, 15)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(115, 25)
        Me.label8.TabIndex = 12
        Me.label8.Text = "Address:"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGetDataByte
        '
        Me.btnGetDataByte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetDataByte.Location = New System.Drawing.Point(225, 85)
        Me.btnGetDataByte.Name = "btnGetDataByte"
        Me.btnGetDataByte.Size = New System.Drawing.Size(100, 27)
        Me.btnGetDataByte.TabIndex = 9
        Me.btnGetDataByte.Text = "GetDataByte"
        '
        'lblGetDataByte
        '
        Me.lblGetDataByte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetDataByte.Location = New System.Drawing.Point(120, 88)
        Me.lblGetDataByte.Name = "lblGetDataByte"
        Me.lblGetDataByte.Size = New System.Drawing.Size(100, 22)
        Me.lblGetDataByte.TabIndex = 11
        Me.lblGetDataByte.Text = "-"
        Me.lblGetDataByte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(5, 85)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(115, 25)
        Me.label5.TabIndex = 10
        Me.label5.Text = "Data Byte (Read):"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabPage3
        '
        Me.tabPage3.Controls.Add(Me.btnGetDataBlock)
        Me.tabPage3.Controls.Add(Me.btnSetDataBlock)
        Me.tabPage3.Controls.Add(Me.label14)
        Me.tabPage3.Controls.Add(Me.lblGetDataBlock)
        Me.tabPage3.Controls.Add(Me.txtSetDataBlock)
        Me.tabPage3.Controls.Add(Me.txtDataLen)
        Me.tabPage3.Controls.Add(Me.label10)
        Me.tabPage3.Controls.Add(Me.txtSAddress)
        Me.tabPage3.Controls.Add(Me.label3)
        Me.tabPage3.Controls.Add(Me.label12)
        Me.tabPage3.Location = New System.Drawing.Point(4, 26)
        Me.tabPage3.Name = "tabPage3"
        Me.tabPage3.Size = New System.Drawing.Size(569, 235)
        Me.tabPage3.TabIndex = 2
        Me.tabPage3.Text = "Data Block"
        '
        'btnGetDataBlock
        '
        Me.btnGetDataBlock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetDataBlock.Location = New System.Drawing.Point(375, 200)
        Me.btnGetDataBlock.Name = "btnGetDataBlock"
        Me.btnGetDataBlock.Size = New System.Drawing.Size(100, 27)
        Me.btnGetDataBlock.TabIndex = 24
        Me.btnGetDataBlock.Text = "GetDataBlock"
        '
        'btnSetDataBlock
        '
        Me.btnSetDataBlock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetDataBlock.Location = New System.Drawing.Point(95, 200)
        Me.btnSetDataBlock.Name = "btnSetDataBlock"
        Me.btnSetDataBlock.Size = New System.Drawing.Size(100, 27)
        Me.btnSetDataBlock.TabIndex = 23
        Me.btnSetDataBlock.Text = "SetDataBlock"
        '
        'label14
        '
        Me.label14.Location = New System.Drawing.Point(282, 65)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(115, 25)
        Me.label14.TabIndex = 22
        Me.label14.Text = "Data Block (Read):"
        Me.label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGetDataBlock
        '
        Me.lblGetDataBlock.Location = New System.Drawing.Point(300, 90)
        Me.lblGetDataBlock.MaxLength = 512
        Me.lblGetDataBlock.Multiline = True
        Me.lblGetDataBlock.Name = "lblGetDataBlock"
        Me.lblGetDataBlock.ReadOnly = True
        Me.lblGetDataBlock.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblGetDataBlock.Size = New System.Drawing.Size(250, 100)
        Me.lblGetDataBlock.TabIndex = 21
        '
        'txtSetDataBlock
        '
        Me.txtSetDataBlock.Location = New System.Drawing.Point(20, 90)
        Me.txtSetDataBlock.MaxLength = 400
        Me.txtSetDataBlock.Multiline = True
        Me.txtSetDataBlock.Name = "txtSetDataBlock"
        Me.txtSetDataBlock.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSetDataBlock.Size = New System.Drawing.Size(250, 100)
        Me.txtSetDataBlock.TabIndex = 19
        '
        'txtDataLen
        '
        Me.txtDataLen.Location = New System.Drawing.Point(120, 43)
        Me.txtDataLen.MaxLength = 3
        Me.txtDataLen.Name = "txtDataLen"
        Me.txtDataLen.Size = New System.Drawing.Size(100, 20)
        Me.txtDataLen.TabIndex = 18
        '
        'label10
        '
        Me.label10.Location = New System.Drawing.Point(2, 40)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(115, 25)
        Me.label10.TabIndex = 17
        Me.label10.Text = "Data Length:"
        Me.label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSAddress
        '
        Me.txtSAddress.Location = New System.Drawing.Point(120, 18)
        Me.txtSAddress.MaxLength = 3
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.Size = New System.Drawing.Size(100, 20)
        Me.txtSAddress.TabIndex = 16
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(5, 15)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(115, 25)
        Me.label3.TabIndex = 15
        Me.label3.Text = "Start Address:"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label12
        '
        Me.label12.Location = New System.Drawing.Point(2, 65)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(115, 25)
        Me.label12.TabIndex = 20
        Me.label12.Text = "Data Block (Write):"
        Me.label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabPage5
        '
        Me.tabPage5.Controls.Add(Me.btnGetDecryption)
        Me.tabPage5.Controls.Add(Me.btnGetEncryption)
        Me.tabPage5.Controls.Add(Me.txtCData)
        Me.tabPage5.Controls.Add(Me.label19)
        Me.tabPage5.Controls.Add(Me.txtPData)
        Me.tabPage5.Controls.Add(Me.label18)
        Me.tabPage5.Controls.Add(Me.txtRepetition)
        Me.tabPage5.Controls.Add(Me.label17)
        Me.tabPage5.Location = New System.Drawing.Point(4, 26)
        Me.tabPage5.Name = "tabPage5"
        Me.tabPage5.Size = New System.Drawing.Size(569, 235)
        Me.tabPage5.TabIndex = 4
        Me.tabPage5.Text = "AES Encryption"
        '
        'btnGetDecryption
        '
        Me.btnGetDecryption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetDecryption.Location = New System.Drawing.Point(450, 115)
        Me.btnGetDecryption.Name = "btnGetDecryption"
        Me.btnGetDecryption.Size = New System.Drawing.Size(100, 27)
        Me.btnGetDecryption.TabIndex = 23
        Me.btnGetDecryption.Text = "GetDecryption"
        '
        'btnGetEncryption
        '
        Me.btnGetEncryption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetEncryption.Location = New System.Drawing.Point(450, 80)
        Me.btnGetEncryption.Name = "btnGetEncryption"
        Me.btnGetEncryption.Size = New System.Drawing.Size(100, 27)
        Me.btnGetEncryption.TabIndex = 21
        Me.btnGetEncryption.Text = "GetEncryption"
        '
        'txtCData
        '
        Me.txtCData.Location = New System.Drawing.Point(130, 118)
        Me.txtCData.MaxLength = 100
        Me.txtCData.Name = "txtCData"
        Me.txtCData.Size = New System.Drawing.Size(315, 20)
        Me.txtCData.TabIndex = 20
        '
        'label19
        '
        Me.label19.Location = New System.Drawing.Point(-4, 115)
        Me.label19.Name = "label19"
        Me.label19.Size = New System.Drawing.Size(135, 25)
        Me.label19.TabIndex = 19
        Me.label19.Text = "Cipher Data (DNString):"
        Me.label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPData
        '
        Me.txtPData.Location = New System.Drawing.Point(130, 83)
        Me.txtPData.MaxLength = 100
        Me.txtPData.Name = "txtPData"
        Me.txtPData.Size = New System.Drawing.Size(315, 20)
        Me.txtPData.TabIndex = 18
        '
        'label18
        '
        Me.label18.Location = New System.Drawing.Point(15, 80)
        Me.label18.Name = "label18"
        Me.label18.Size = New System.Drawing.Size(115, 25)
        Me.label18.TabIndex = 17
        Me.label18.Text = "Plain Data (String):"
        Me.label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRepetition
        '
        Me.txtRepetition.Location = New System.Drawing.Point(130, 48)
        Me.txtRepetition.MaxLength = 3
        Me.txtRepetition.Name = "txtRepetition"
        Me.txtRepetition.Size = New System.Drawing.Size(100, 20)
        Me.txtRepetition.TabIndex = 16
        Me.txtRepetition.Text = "1"
        '
        'label17
        '
        Me.label17.Location = New System.Drawing.Point(6, 45)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(125, 25)
        Me.label17.TabIndex = 15
        Me.label17.Text = "Number of Repetitions:"
        Me.label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "")
        Me.imgIcon.Images.SetKeyName(1, "")
        '
        'tmrStatus
        '
        Me.tmrStatus.Enabled = True
        Me.tmrStatus.Interval = 500
        '
        'lblStatus
        '
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.ImageIndex = 0
        Me.lblStatus.ImageList = Me.imgIcon
        Me.lblStatus.Location = New System.Drawing.Point(0, 454)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(589, 25)
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.label21)
        Me.groupBox5.Controls.Add(Me.cbxDevs)
        Me.groupBox5.Controls.Add(Me.txtVID)
        Me.groupBox5.Controls.Add(Me.txtPWD)
        Me.groupBox5.Controls.Add(Me.label22)
        Me.groupBox5.Controls.Add(Me.label23)
        Me.groupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox5.Location = New System.Drawing.Point(5, 97)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(577, 80)
        Me.groupBox5.TabIndex = 11
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = " Verification"
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.Location = New System.Drawing.Point(12, 23)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(63, 13)
        Me.label21.TabIndex = 4
        Me.label21.Text = "Device List:"
        '
        'cbxDevs
        '
        Me.cbxDevs.FormattingEnabled = True
        Me.cbxDevs.Location = New System.Drawing.Point(81, 18)
        Me.cbxDevs.Name = "cbxDevs"
        Me.cbxDevs.Size = New System.Drawing.Size(183, 21)
        Me.cbxDevs.TabIndex = 0
        '
        'txtVID
        '
        Me.txtVID.Location = New System.Drawing.Point(152, 46)
        Me.txtVID.MaxLength = 15
        Me.txtVID.Name = "txtVID"
        Me.txtVID.Size = New System.Drawing.Size(112, 20)
        Me.txtVID.TabIndex = 1
        '
        'txtPWD
        '
        Me.txtPWD.Location = New System.Drawing.Point(412, 47)
        Me.txtPWD.MaxLength = 16
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(148, 20)
        Me.txtPWD.TabIndex = 2
        '
        'label22
        '
        Me.label22.Location = New System.Drawing.Point(251, 45)
        Me.label22.Name = "label22"
        Me.label22.Size = New System.Drawing.Size(155, 20)
        Me.label22.TabIndex = 2
        Me.label22.Text = "Enter the PWD (Password):"
        Me.label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label23
        '
        Me.label23.Location = New System.Drawing.Point(12, 46)
        Me.label23.Name = "label23"
        Me.label23.Size = New System.Drawing.Size(142, 20)
        Me.label23.TabIndex = 0
        Me.label23.Text = "Enter the VID (Vendor ID):"
        Me.label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.label20)
        Me.groupBox1.Controls.Add(Me.txtUserName)
        Me.groupBox1.Controls.Add(Me.txtPassword)
        Me.groupBox1.Controls.Add(Me.txtPort)
        Me.groupBox1.Controls.Add(Me.btnConnect)
        Me.groupBox1.Controls.Add(Me.btnDisconnect)
        Me.groupBox1.Controls.Add(Me.txtHost)
        Me.groupBox1.Controls.Add(Me.label16)
        Me.groupBox1.Controls.Add(Me.label15)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.Location = New System.Drawing.Point(5, 12)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(577, 79)
        Me.groupBox1.TabIndex = 10
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Connect to server"
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Location = New System.Drawing.Point(10, 53)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(143, 13)
        Me.label20.TabIndex = 8
        Me.label20.Text = "Server Username/Password:"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(159, 50)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(134, 20)
        Me.txtUserName.TabIndex = 4
        Me.txtUserName.Text = "user"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(299, 50)
        Me.txtPassword.MaxLength = 16
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(148, 20)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.Text = "user"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(239, 20)
        Me.txtPort.Mask = "99990"
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(72, 20)
        Me.txtPort.TabIndex = 3
        Me.txtPort.Text = "8074"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(482, 18)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 6
        Me.btnConnect.Text = "Login"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Enabled = False
        Me.btnDisconnect.Location = New System.Drawing.Point(482, 48)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.btnDisconnect.Size = New System.Drawing.Size(75, 23)
        Me.btnDisconnect.TabIndex = 7
        Me.btnDisconnect.Text = "Logout"
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(117, 20)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(100, 20)
        Me.txtHost.TabIndex = 2
        Me.txtHost.Text = "127.0.0.1"
        '
        'label16
        '
        Me.label16.AutoSize = True
        Me.label16.Location = New System.Drawing.Point(223, 23)
        Me.label16.Name = "label16"
        Me.label16.Size = New System.Drawing.Size(10, 13)
        Me.label16.TabIndex = 4
        Me.label16.Text = ":"
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.Location = New System.Drawing.Point(10, 23)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(101, 13)
        Me.label15.TabIndex = 3
        Me.label15.Text = "Server Address:Port"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 479)
        Me.Controls.Add(Me.groupBox5)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.tabControl1)
        Me.Name = "frmMain"
        Me.Text = "NovinLock VB.NET sample"
        Me.tabControl1.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.tabPage2.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.tabPage3.ResumeLayout(False)
        Me.tabPage3.PerformLayout()
        Me.tabPage5.ResumeLayout(False)
        Me.tabPage5.PerformLayout()
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox5.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents tabControl1 As System.Windows.Forms.TabControl
    Private WithEvents tabPage1 As System.Windows.Forms.TabPage
    Private WithEvents lblNET As System.Windows.Forms.Label
    Private WithEvents label13 As System.Windows.Forms.Label
    Private WithEvents btnGetNET As System.Windows.Forms.Button
    Private WithEvents lblPID As System.Windows.Forms.Label
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents btnGetPID As System.Windows.Forms.Button
    Private WithEvents btnGetSerial As System.Windows.Forms.Button
    Private WithEvents btnGetMemorySize As System.Windows.Forms.Button
    Private WithEvents btnGetVersion As System.Windows.Forms.Button
    Private WithEvents lblSerial As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents lblMemorySize As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents lblVersion As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents tabPage2 As System.Windows.Forms.TabPage
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents rdbCharacter As System.Windows.Forms.RadioButton
    Private WithEvents rdbDecimal As System.Windows.Forms.RadioButton
    Private WithEvents btnSetDataByte As System.Windows.Forms.Button
    Private WithEvents txtSetDataByte As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents btnGetDataByte As System.Windows.Forms.Button
    Private WithEvents lblGetDataByte As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents tabPage3 As System.Windows.Forms.TabPage
    Private WithEvents btnGetDataBlock As System.Windows.Forms.Button
    Private WithEvents btnSetDataBlock As System.Windows.Forms.Button
    Private WithEvents label14 As System.Windows.Forms.Label
    Private WithEvents lblGetDataBlock As System.Windows.Forms.TextBox
    Private WithEvents txtSetDataBlock As System.Windows.Forms.TextBox
    Private WithEvents txtDataLen As System.Windows.Forms.TextBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents txtSAddress As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label12 As System.Windows.Forms.Label
    Private WithEvents tabPage5 As System.Windows.Forms.TabPage
    Private WithEvents btnGetDecryption As System.Windows.Forms.Button
    Private WithEvents btnGetEncryption As System.Windows.Forms.Button
    Private WithEvents txtCData As System.Windows.Forms.TextBox
    Private WithEvents label19 As System.Windows.Forms.Label
    Private WithEvents txtPData As System.Windows.Forms.TextBox
    Private WithEvents label18 As System.Windows.Forms.Label
    Private WithEvents txtRepetition As System.Windows.Forms.TextBox
    Private WithEvents label17 As System.Windows.Forms.Label
    Private WithEvents imgIcon As System.Windows.Forms.ImageList
    Private WithEvents tmrStatus As System.Windows.Forms.Timer
    Private WithEvents lblStatus As System.Windows.Forms.Label
    Private WithEvents groupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents label21 As System.Windows.Forms.Label
    Private WithEvents cbxDevs As System.Windows.Forms.ComboBox
    Private WithEvents txtVID As System.Windows.Forms.TextBox
    Private WithEvents txtPWD As System.Windows.Forms.TextBox
    Private WithEvents label22 As System.Windows.Forms.Label
    Private WithEvents label23 As System.Windows.Forms.Label
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents label20 As System.Windows.Forms.Label
    Private WithEvents txtUserName As System.Windows.Forms.TextBox
    Private WithEvents txtPassword As System.Windows.Forms.TextBox
    Private WithEvents txtPort As System.Windows.Forms.MaskedTextBox
    Private WithEvents btnConnect As System.Windows.Forms.Button
    Private WithEvents btnDisconnect As System.Windows.Forms.Button
    Private WithEvents txtHost As System.Windows.Forms.TextBox
    Private WithEvents label16 As System.Windows.Forms.Label
    Private WithEvents label15 As System.Windows.Forms.Label

End Class
