<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblKeyHash = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtInfo3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtInfo2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtInfo1 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtHWID = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtRestrictions = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtOwner = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lblUseCurrentKey = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.txtVerPath = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPublicKey = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblIntegrityCheck = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtActualHash = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtValidHash = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.txtDeveloperLicensePath = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.chkOverwriteFile = New System.Windows.Forms.CheckBox
        Me.btnRegisterCOM = New System.Windows.Forms.Button
        Me.txtCOMProcess = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnCopyTLL = New System.Windows.Forms.Button
        Me.Label31 = New System.Windows.Forms.Label
        Me.rbNET4 = New System.Windows.Forms.RadioButton
        Me.rbNET2 = New System.Windows.Forms.RadioButton
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.btnPurchase = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblToolboxVersion = New System.Windows.Forms.Label
        Me.lblLibVersion = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(615, 466)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblKeyHash)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(607, 440)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Private Key"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblKeyHash
        '
        Me.lblKeyHash.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblKeyHash.Location = New System.Drawing.Point(231, 59)
        Me.lblKeyHash.Name = "lblKeyHash"
        Me.lblKeyHash.Size = New System.Drawing.Size(304, 23)
        Me.lblKeyHash.TabIndex = 32
        Me.lblKeyHash.Text = "No Private Key Loaded."
        Me.lblKeyHash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(9, 266)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(592, 88)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "..."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 208)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(104, 23)
        Me.Button6.TabIndex = 12
        Me.Button6.Text = "Copy Private Key"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(122, 208)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(99, 23)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "Copy Public Key"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(315, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "View Private Key (or copy to clipboard):"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 135)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(87, 23)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "View Private Key"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Other Private Key Options"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Your Private Key:"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(138, 59)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Load Private Key"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(105, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "No"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 59)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 23)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Create Private Key"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.DateTimePicker1)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.txtProductName)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.txtInfo3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.txtInfo2)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtInfo1)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtHWID)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.txtRestrictions)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtSerial)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtOwner)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(607, 440)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Licensing System"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(8, 177)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(536, 17)
        Me.CheckBox2.TabIndex = 36
        Me.CheckBox2.Text = "Must Check Expiration Online - i.e. Don't Rely On Clock For Time Checking - Eve" & _
            "ryone with a hacked clock should be forced to obey the license terms"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Enabled = False
        Me.DateTimePicker1.Location = New System.Drawing.Point(8, 155)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(591, 20)
        Me.DateTimePicker1.TabIndex = 35
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 136)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.Text = "Expiration Date:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Product Name:"
        '
        'txtProductName
        '
        Me.txtProductName.Location = New System.Drawing.Point(8, 31)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(591, 20)
        Me.txtProductName.TabIndex = 0
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(533, 109)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(66, 20)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Generate"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(8, 406)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(591, 23)
        Me.Button8.TabIndex = 10
        Me.Button8.Text = "Generate License File"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 360)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Info 3:"
        '
        'txtInfo3
        '
        Me.txtInfo3.Location = New System.Drawing.Point(8, 376)
        Me.txtInfo3.Name = "txtInfo3"
        Me.txtInfo3.Size = New System.Drawing.Size(591, 20)
        Me.txtInfo3.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 319)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Info 2:"
        '
        'txtInfo2
        '
        Me.txtInfo2.Location = New System.Drawing.Point(8, 335)
        Me.txtInfo2.Name = "txtInfo2"
        Me.txtInfo2.Size = New System.Drawing.Size(591, 20)
        Me.txtInfo2.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 279)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Info 1:"
        '
        'txtInfo1
        '
        Me.txtInfo1.Location = New System.Drawing.Point(8, 295)
        Me.txtInfo1.Name = "txtInfo1"
        Me.txtInfo1.Size = New System.Drawing.Size(591, 20)
        Me.txtInfo1.TabIndex = 7
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(533, 251)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(66, 20)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Generate"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Hardware ID:"
        '
        'txtHWID
        '
        Me.txtHWID.Location = New System.Drawing.Point(8, 252)
        Me.txtHWID.Name = "txtHWID"
        Me.txtHWID.Size = New System.Drawing.Size(519, 20)
        Me.txtHWID.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 197)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Restrictions:"
        '
        'txtRestrictions
        '
        Me.txtRestrictions.Location = New System.Drawing.Point(8, 213)
        Me.txtRestrictions.Name = "txtRestrictions"
        Me.txtRestrictions.Size = New System.Drawing.Size(591, 20)
        Me.txtRestrictions.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Product Serial:"
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(8, 109)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(519, 20)
        Me.txtSerial.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "License Owner:"
        '
        'txtOwner
        '
        Me.txtOwner.Location = New System.Drawing.Point(8, 70)
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(591, 20)
        Me.txtOwner.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lblUseCurrentKey)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.txtVerPath)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtPublicKey)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(607, 440)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Verify Licensing System"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lblUseCurrentKey
        '
        Me.lblUseCurrentKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblUseCurrentKey.AutoSize = True
        Me.lblUseCurrentKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUseCurrentKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUseCurrentKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblUseCurrentKey.Location = New System.Drawing.Point(480, 126)
        Me.lblUseCurrentKey.Name = "lblUseCurrentKey"
        Me.lblUseCurrentKey.Size = New System.Drawing.Size(119, 15)
        Me.lblUseCurrentKey.TabIndex = 31
        Me.lblUseCurrentKey.Text = "Use Current Key"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 278)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(587, 88)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = resources.GetString("Label19.Text")
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(12, 235)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(587, 23)
        Me.Button10.TabIndex = 26
        Me.Button10.Text = "Verify License File"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 209)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(169, 23)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Verify License"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(533, 164)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(66, 20)
        Me.Button9.TabIndex = 24
        Me.Button9.Text = "Browse..."
        Me.Button9.UseVisualStyleBackColor = True
        '
        'txtVerPath
        '
        Me.txtVerPath.Location = New System.Drawing.Point(12, 165)
        Me.txtVerPath.Name = "txtVerPath"
        Me.txtVerPath.ReadOnly = True
        Me.txtVerPath.Size = New System.Drawing.Size(515, 20)
        Me.txtVerPath.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 139)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(311, 23)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Path to License File:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(229, 23)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Public Key:"
        '
        'txtPublicKey
        '
        Me.txtPublicKey.Location = New System.Drawing.Point(12, 37)
        Me.txtPublicKey.Multiline = True
        Me.txtPublicKey.Name = "txtPublicKey"
        Me.txtPublicKey.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPublicKey.Size = New System.Drawing.Size(587, 86)
        Me.txtPublicKey.TabIndex = 4
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lblIntegrityCheck)
        Me.TabPage5.Controls.Add(Me.Label23)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.txtActualHash)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.txtValidHash)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(607, 440)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Library Integrity"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblIntegrityCheck
        '
        Me.lblIntegrityCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIntegrityCheck.ForeColor = System.Drawing.Color.Green
        Me.lblIntegrityCheck.Location = New System.Drawing.Point(8, 180)
        Me.lblIntegrityCheck.Name = "lblIntegrityCheck"
        Me.lblIntegrityCheck.Size = New System.Drawing.Size(591, 23)
        Me.lblIntegrityCheck.TabIndex = 31
        Me.lblIntegrityCheck.Text = "Toolbox Integrity Check Passed."
        Me.lblIntegrityCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 230)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(591, 148)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Please note that this test only checks the integrity of this toolbox, not of the " & _
            "Licensing System Library. Only this toolbox can create a valid Developer License" & _
            " (required to generate licenses). Therefore, if you like to be helpful and test " & _
            "the integrity of the LibraryToolbox itself, so that unauthorized Developer Licen" & _
            "ses cannot be created and used to generate illegally usable valid Licensing Syst" & _
            "em Libraries: This will also reassure your users that they are getting an unmodi" & _
            "fied version of the Licensing System Library as originally released by yourself." & _
            ""
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 81)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(382, 23)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Actual Hash of the Toolbox (LibraryToolbox.dll) File:"
        '
        'txtActualHash
        '
        Me.txtActualHash.Location = New System.Drawing.Point(8, 107)
        Me.txtActualHash.Name = "txtActualHash"
        Me.txtActualHash.ReadOnly = True
        Me.txtActualHash.Size = New System.Drawing.Size(591, 20)
        Me.txtActualHash.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(370, 23)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Valid Hash of the Toolbox (LibraryToolbox.dll) File:"
        '
        'txtValidHash
        '
        Me.txtValidHash.Location = New System.Drawing.Point(8, 48)
        Me.txtValidHash.Name = "txtValidHash"
        Me.txtValidHash.ReadOnly = True
        Me.txtValidHash.Size = New System.Drawing.Size(591, 20)
        Me.txtValidHash.TabIndex = 0
        Me.txtValidHash.Text = "DEBC9E140B8F4CBF7A364011AF3D2FE16191EBF4"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Button11)
        Me.TabPage4.Controls.Add(Me.txtDeveloperLicensePath)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(607, 440)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Developer License"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 180)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(594, 148)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 121)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(591, 23)
        Me.Button12.TabIndex = 28
        Me.Button12.Text = "Validate Developer License"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 23)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Install License"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(533, 61)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(66, 20)
        Me.Button11.TabIndex = 26
        Me.Button11.Text = "Browse..."
        Me.Button11.UseVisualStyleBackColor = True
        '
        'txtDeveloperLicensePath
        '
        Me.txtDeveloperLicensePath.Location = New System.Drawing.Point(8, 61)
        Me.txtDeveloperLicensePath.Name = "txtDeveloperLicensePath"
        Me.txtDeveloperLicensePath.ReadOnly = True
        Me.txtDeveloperLicensePath.Size = New System.Drawing.Size(519, 20)
        Me.txtDeveloperLicensePath.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(397, 23)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Path to Developer License:"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.chkOverwriteFile)
        Me.TabPage6.Controls.Add(Me.btnRegisterCOM)
        Me.TabPage6.Controls.Add(Me.txtCOMProcess)
        Me.TabPage6.Controls.Add(Me.Label32)
        Me.TabPage6.Controls.Add(Me.btnCopyTLL)
        Me.TabPage6.Controls.Add(Me.Label31)
        Me.TabPage6.Controls.Add(Me.rbNET4)
        Me.TabPage6.Controls.Add(Me.rbNET2)
        Me.TabPage6.Controls.Add(Me.Label30)
        Me.TabPage6.Controls.Add(Me.Label29)
        Me.TabPage6.Controls.Add(Me.PictureBox2)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(607, 440)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Register COM"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'chkOverwriteFile
        '
        Me.chkOverwriteFile.AutoSize = True
        Me.chkOverwriteFile.Location = New System.Drawing.Point(277, 236)
        Me.chkOverwriteFile.Name = "chkOverwriteFile"
        Me.chkOverwriteFile.Size = New System.Drawing.Size(125, 17)
        Me.chkOverwriteFile.TabIndex = 39
        Me.chkOverwriteFile.Text = "Overwrite Files"
        Me.chkOverwriteFile.UseVisualStyleBackColor = True
        '
        'btnRegisterCOM
        '
        Me.btnRegisterCOM.Location = New System.Drawing.Point(435, 345)
        Me.btnRegisterCOM.Name = "btnRegisterCOM"
        Me.btnRegisterCOM.Size = New System.Drawing.Size(164, 28)
        Me.btnRegisterCOM.TabIndex = 38
        Me.btnRegisterCOM.Text = "Register COM"
        Me.btnRegisterCOM.UseVisualStyleBackColor = True
        '
        'txtCOMProcess
        '
        Me.txtCOMProcess.Location = New System.Drawing.Point(10, 294)
        Me.txtCOMProcess.Multiline = True
        Me.txtCOMProcess.Name = "txtCOMProcess"
        Me.txtCOMProcess.ReadOnly = True
        Me.txtCOMProcess.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCOMProcess.Size = New System.Drawing.Size(589, 45)
        Me.txtCOMProcess.TabIndex = 37
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 266)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(342, 23)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "Step 3: Register the DLL for COM"
        '
        'btnCopyTLL
        '
        Me.btnCopyTLL.Location = New System.Drawing.Point(10, 232)
        Me.btnCopyTLL.Name = "btnCopyTLL"
        Me.btnCopyTLL.Size = New System.Drawing.Size(261, 23)
        Me.btnCopyTLL.TabIndex = 35
        Me.btnCopyTLL.Text = "Copy DLL To System Folder"
        Me.btnCopyTLL.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label31.Location = New System.Drawing.Point(8, 206)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(430, 23)
        Me.Label31.TabIndex = 34
        Me.Label31.Text = "Step 2: Copy the Files To the System Folder"
        '
        'rbNET4
        '
        Me.rbNET4.AutoSize = True
        Me.rbNET4.Checked = True
        Me.rbNET4.Location = New System.Drawing.Point(12, 175)
        Me.rbNET4.Name = "rbNET4"
        Me.rbNET4.Size = New System.Drawing.Size(168, 17)
        Me.rbNET4.TabIndex = 33
        Me.rbNET4.TabStop = True
        Me.rbNET4.Text = "Register our COM in .NET 4.0"
        Me.rbNET4.UseVisualStyleBackColor = True
        '
        'rbNET2
        '
        Me.rbNET2.AutoSize = True
        Me.rbNET2.Location = New System.Drawing.Point(12, 152)
        Me.rbNET2.Name = "rbNET2"
        Me.rbNET2.Size = New System.Drawing.Size(138, 17)
        Me.rbNET2.TabIndex = 32
        Me.rbNET2.Text = "Register our COM in .NET"
        Me.rbNET2.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(8, 126)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(181, 23)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "Step 1: Install the DLL"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(86, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(513, 70)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Note that this first button tries to copy the library to the wrong folder, becaus" & _
            "e this software is compiled with Visual Studio 2002, so that it can run on ME/XP" & _
            ". Therefore, simply do it yourself, by copying TreeksLicensingLibrary.dll and De" & _
            "veloperLicense.xml to your windows\system folder!!!"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.LibraryToolbox.My.Resources.Resources.comlogo
        Me.PictureBox2.Location = New System.Drawing.Point(10, 44)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(70, 70)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(227, 23)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "COM Registration"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.btnPurchase)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.Button15)
        Me.TabPage7.Controls.Add(Me.Button14)
        Me.TabPage7.Controls.Add(Me.Button13)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.lblToolboxVersion)
        Me.TabPage7.Controls.Add(Me.lblLibVersion)
        Me.TabPage7.Controls.Add(Me.Label24)
        Me.TabPage7.Controls.Add(Me.PictureBox1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(607, 440)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "About"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'btnPurchase
        '
        Me.btnPurchase.Location = New System.Drawing.Point(9, 215)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(100, 24)
        Me.btnPurchase.TabIndex = 18
        Me.btnPurchase.Text = "Purchase"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(115, 123)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 15)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Links:"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(114, 138)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(485, 99)
        Me.Label26.TabIndex = 16
        Me.Label26.Text = resources.GetString("Label26.Text")
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(8, 185)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(100, 24)
        Me.Button15.TabIndex = 15
        Me.Button15.Text = "Contact"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(8, 155)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(100, 24)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "Help"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(8, 125)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(100, 24)
        Me.Button13.TabIndex = 13
        Me.Button13.Text = "Website"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(114, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(300, 19)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "Format:Treeks Licensing Toolbox version 0.0.0000"
        '
        'lblToolboxVersion
        '
        Me.lblToolboxVersion.AutoSize = True
        Me.lblToolboxVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblToolboxVersion.Location = New System.Drawing.Point(114, 68)
        Me.lblToolboxVersion.Name = "lblToolboxVersion"
        Me.lblToolboxVersion.Size = New System.Drawing.Size(114, 19)
        Me.lblToolboxVersion.TabIndex = 11
        Me.lblToolboxVersion.Text = "Format: Version 0.0.0000"
        '
        'lblLibVersion
        '
        Me.lblLibVersion.AutoSize = True
        Me.lblLibVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLibVersion.Location = New System.Drawing.Point(114, 43)
        Me.lblLibVersion.Name = "lblLibVersion"
        Me.lblLibVersion.Size = New System.Drawing.Size(108, 19)
        Me.lblLibVersion.TabIndex = 10
        Me.lblLibVersion.Text = "Demo Edition"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(114, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(202, 23)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Treeks Licensing System"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.LibraryToolbox.My.Resources.Resources.melvalialogo
        Me.PictureBox1.Location = New System.Drawing.Point(8, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 466)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VB.NET Treeks Licensing Tools"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents sfd1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofd1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtOwner As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtInfo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtInfo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInfo1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtHWID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRestrictions As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents txtVerPath As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPublicKey As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents txtDeveloperLicensePath As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblIntegrityCheck As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtActualHash As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtValidHash As System.Windows.Forms.TextBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblToolboxVersion As System.Windows.Forms.Label
    Friend WithEvents lblLibVersion As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblKeyHash As System.Windows.Forms.Label
    Friend WithEvents lblUseCurrentKey As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents rbNET4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNET2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnCopyTLL As System.Windows.Forms.Button
    Friend WithEvents btnRegisterCOM As System.Windows.Forms.Button
    Friend WithEvents txtCOMProcess As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents chkOverwriteFile As System.Windows.Forms.CheckBox

End Class
