' Runs the toolbox's main window, where one LicenseSigningKey held in SK is shared by every
' handler that creates, loads, shows or signs with a key. On load, the stored developer license is
' read from the registry and handed to the shared DeveloperLicense class. The library next to the
' executable is then hashed and compared with an expected value, and the purchase controls are
' hidden when the developer license validates. Licenses are built from the form fields and signed
' with SK, and they are checked against whatever public key XML is in txtPublicKey. A COM section
' copies the library into the system folder and runs regsvr32 or RegAsm on it, capturing the
' tool's console output.
Imports System.Text
Imports TreeksLicensingLibrary

Public Class frmMain

    ''' <summary>
    ''' The key every signing, viewing and copying handler uses. Generating a key replaces this
    ''' reference, while loading a key fills this same object.
    ''' </summary>
    Dim SK As New LicenseSigningKey

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadDeveloperLicense must run before LoadInitialInfo so that the validation there sees
        ' the license text stored in DeveloperLicense.LicenseXML.
        LoadDeveloperLicense()
        LoadIntegrityInfo()
        LoadInitialInfo()
    End Sub

#Region "Developer License Tab"

    Private Sub LoadDeveloperLicense()
        Dim DevLicensePath As String = My.Computer.Registry.GetValue(Hardcode.DevLicenseRegKeyPath, Hardcode.DevLicenseRegKeyName, String.Empty)
        ' With no registry value or a missing file, nothing is assigned, and the later validation
        ' runs on whatever DeveloperLicense already holds.
        If DevLicensePath = String.Empty OrElse System.IO.File.Exists(DevLicensePath) = False Then Return
        txtDeveloperLicensePath.Text = DevLicensePath
        ' Load the developer license into the DeveloperLicense object (actually nothing gets loaded into the object, the class is all shared).
        Dim DevLicenseXML As String = My.Computer.FileSystem.ReadAllText(DevLicensePath)
        DeveloperLicense.LicenseXML = DevLicenseXML
    End Sub

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Private Sub LoadInitialInfo()
        lblLibVersion.Text = "Treeks Licensing Library " & VersionInfo.AssemblyVersion.ToString
        lblToolboxVersion.Text = "Treeks Licensing System Toolbox " & My.Application.Info.Version.ToString
        ' This is also called again after a developer license is loaded by hand, so the version
        ' labels are rewritten and the purchase tab is dropped without a restart.
        Dim ValidDevLicense As Boolean = DeveloperLicense.ValidateDeveloperLicense()
        If ValidDevLicense = True Then
            btnPurchase.Visible = False
            TabControl1.TabPages.Remove(TabPage4)
        End If
    End Sub

    Private Sub LoadIntegrityInfo()
        ' Check the library integrity.
        Dim hash As New SHA1
        Dim FileToCheck As String = GetLibraryPath()
        ' The hash of the DLL on disk goes into a text box, and the check is a plain string
        ' comparison with the expected hash held in txtValidHash.
        txtActualHash.Text = hash.hashOfFile(FileToCheck)
        If txtActualHash.Text = txtValidHash.Text Then
            lblIntegrityCheck.Text = "Toolbox Integrity Check Passed."
            lblIntegrityCheck.ForeColor = Color.Green
        Else
            lblIntegrityCheck.Text = "Toolbox Integrity Check FAILED. Will not release Licensing System Library as created by this toolbox."
            lblIntegrityCheck.ForeColor = Color.Red
        End If
    End Sub

    Private Function GetLibraryPath() As String
        Return GetInstallFolder() & "TreeksLicensingLibrary.dll"
    End Function

    Private Function GetInstallFolder() As String
        ' The folder comes from the running assembly's location, not from the working directory.
        ' For example, an assembly in C:\Tools gives "C:\Tools", which becomes "C:\Tools\".
        Dim InstallDirectory As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        If InstallDirectory.EndsWith("\") = False Then InstallDirectory &= "\"
        Return InstallDirectory
    End Function

#End Region

#Region "Tab 2: Licensing System"

#Region "Private Key"

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Private Sub btnGeneratePrivateKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The new key replaces the one in use only once it is saved.
        Dim NewSK As New LicenseSigningKey
        sfd1.Filter = "XML Files (*.xml)|*.xml"
        sfd1.FileName = String.Empty
        ' If the save dialog is cancelled, the new key is dropped and SK keeps the old key.
        If sfd1.ShowDialog <> DialogResult.OK Then Return
        Dim r As DialogResult = MessageBox.Show(Me, "The protected private key becomes a requirement to generate valid license files. You can keep it unprotected, but keeping it either with in a secure location, or protected at all times is recommended if you plan on allowing anyone other than yourself to generate licenses." & vbNewLine & vbNewLine & "Would you like the private key protected by a password?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If r = Windows.Forms.DialogResult.Yes Then
            Dim fPass As New frmPassword
            ' Cancelling the password dialog saves nothing and leaves SK unchanged. SK is also
            ' reassigned only after SaveFile returns, so a throwing save keeps the old key.
            If fPass.ShowDialog = DialogResult.OK Then
                NewSK.SaveFile(sfd1.FileName, fPass.txtPassword.Text)
                SK = NewSK
                Me.lblKeyHash.Text = "Your Private Key Hash: " & SK.PrivateKeyHash
                MsgBox("Private Key Saved.", MsgBoxStyle.Information)
            End If
        Else
            ' An empty password is what marks the saved key as unprotected, and the load handler
            ' tries that same empty password first.
            NewSK.SaveFile(sfd1.FileName, String.Empty)
            SK = NewSK
            Me.lblKeyHash.Text = "Your Private Key Hash: " & SK.PrivateKeyHash
            MsgBox("Private Key Saved. WARNING: Private Key UNPROTECTED.", MsgBoxStyle.Information)
        End If
    End Sub

    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)> _
    Private Sub btnLoadPrivateKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ofd1.Filter = "XML Files (*.xml)|*.xml"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog <> DialogResult.OK Then Return
        Try
            ' The file is first tried as unprotected. Any exception from this call is taken to
            ' mean a password is needed.
            SK.LoadFile(ofd1.FileName, String.Empty)
            Me.lblKeyHash.Text = "Your Private Key Hash: " & SK.PrivateKeyHash
            MsgBox("Private Key Loaded.", MsgBoxStyle.Information)
            Return
        Catch ex As Exception
            Do
                Dim fPass As New frmPassword
                ' Only an existing password is being entered, so its confirmation box is hidden.
                fPass.txtConfirmPassword.Visible = False
                If fPass.ShowDialog <> DialogResult.OK Then Return
                Try
                    SK.LoadFile(ofd1.FileName, fPass.txtPassword.Text)
                    Me.lblKeyHash.Text = "Your Private Key Hash: " & SK.PrivateKeyHash
                    MsgBox("Private Key Loaded.", MsgBoxStyle.Information)
                    Return
                Catch ex2 As Exception
                    Dim r2 As DialogResult = MessageBox.Show(Me, "Error loading file. Was the password incorrect?" & vbNewLine & vbNewLine & "Try again?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' The loop repeats until a load succeeds, the password dialog is cancelled, or
                    ' the user answers No.
                    If r2 = Windows.Forms.DialogResult.Yes Then Continue Do
                    Return
                End Try
            Loop
        End Try

    End Sub

    Private Sub btnViewPrivateKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox(SK.PrivateKeyXML, MsgBoxStyle.Information)
    End Sub

    Private Sub btnCopyPrivateKeyClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        My.Computer.Clipboard.SetText(SK.PrivateKeyXML)
    End Sub

    Private Sub btnCopyPublicKeyToClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Computer.Clipboard.SetText(SK.PublicKeyXML)
    End Sub

#End Region

    Private Sub btnFillHardwareID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Fills the field with this machine's hardware ID, so a license can be bound to the
        ' computer running the toolbox.
        txtHWID.Text = HardwareID.ActualHardwareID
    End Sub

    Private Sub btnGenerateSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Twenty-five characters are split into groups of five. A dash goes after indexes 4, 9,
        ' 14, 19 and 24, because (i + 1) Mod 5 is 0 there.
        Dim serialChars As String = GenerateRandomString(25)
        txtSerial.Text = String.Empty
        For i As Integer = 0 To serialChars.Length - 1
            Select Case (i + 1) Mod 5
                Case 0
                    txtSerial.Text &= serialChars(i) & "-"
                Case Else
                    txtSerial.Text &= serialChars(i)
            End Select
        Next
        ' Only the dash added after index 24 is trailing, so removing it leaves five groups of
        ' five, 29 characters in all.
        If txtSerial.Text.EndsWith("-") Then
            txtSerial.Text = Mid(txtSerial.Text, 1, txtSerial.Text.Length - 1)
        End If

    End Sub

    Private Sub btnLoadLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ofd1.Filter = "All Files (*.*)|*.*"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog <> DialogResult.OK Then Return
        txtVerPath.Text = ofd1.FileName
    End Sub

    Private Sub btnLoadLicenseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Try
            ' Verification uses only the public key text currently in the box, which may differ
            ' from SK. lblUseCurrentKey copies SK's public key into it.
            Dim lv As New LicenseVerification(txtPublicKey.Text)
            Dim strFileData As String = My.Computer.FileSystem.ReadAllText(txtVerPath.Text)
            Dim msg As String = String.Empty

            Dim lic As New License
            ' On failure, the text left in msg is appended to the failure message. On success, lic
            ' holds the fields that are listed below.
            If lv.VerifyLicenseXML(strFileData, msg, lic) Then
                Dim strMsg As String = "Product Name: " & lic.ProductName & vbNewLine & "Owner Name: " & lic.OwnerName & vbNewLine & "Serial Number: " & lic.SerialNumber
                If Not lic.Restrictions = String.Empty Then strMsg &= vbNewLine & "Restrictions: " & lic.Restrictions
                ' An ExpirationDate equal to Date.MinValue is left out of the listing, and so are
                ' empty optional strings.
                If Not lic.ExpirationDate = Date.MinValue Then strMsg &= vbNewLine & "Expiration Date: " & lic.ExpirationDate
                If Not lic.HardwareID = String.Empty Then strMsg &= vbNewLine & "Hardware ID: " & lic.HardwareID
                If Not lic.LicenseInfo1 = String.Empty Then strMsg &= vbNewLine & "LicenseInfo1: " & lic.LicenseInfo1
                If Not lic.LicenseInfo2 = String.Empty Then strMsg &= vbNewLine & "LicenseInfo2: " & lic.LicenseInfo2
                If Not lic.LicenseInfo3 = String.Empty Then strMsg &= vbNewLine & "LicenseInfo3: " & lic.LicenseInfo3
                MsgBox("License Signature is 100% positively real and verified. According to the license, the following information is contained." & vbNewLine & strMsg, MsgBoxStyle.Information)
            Else
                MsgBox("License Signature Verification Failed. " & msg, MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' File reading, the verifier constructor and verification share this one handler, so a
            ' missing path or malformed key is reported here instead of as a failed signature.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub lblUseCurrentKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUseCurrentKey.Click
        txtPublicKey.Text = SK.PublicKeyXML
    End Sub

    Private Sub btnGenerateLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            ' Without a valid developer license, the demo dialog is shown modally first, and
            ' generation then goes on in either case.
            If DeveloperLicense.ValidateDeveloperLicense() = False Then
                Dim demo As New frmDemo
                demo.ShowDialog()
            End If
            Dim lc As New License
            lc.ProductName = txtProductName.Text
            lc.OwnerName = txtOwner.Text
            lc.SerialNumber = txtSerial.Text

            lc.Restrictions = txtRestrictions.Text
            lc.HardwareID = txtHWID.Text
            lc.LicenseInfo1 = txtInfo1.Text
            lc.LicenseInfo2 = txtInfo2.Text
            lc.LicenseInfo3 = txtInfo3.Text

            lc.ExpirationCheckOnlineOnly = CheckBox2.Checked
            ' Without the checkbox, ExpirationDate is left at whatever a new License holds.
            If CheckBox1.Checked = True Then
                lc.ExpirationDate = DateTimePicker1.Value
            End If

            ' The license is signed before the save dialog opens, so a signing error is reported
            ' even if the user would have cancelled. Cancelling the save discards the signed XML.
            Dim xml As String = lc.GeneratedSignedLicenseXML(SK)
            sfd1.Filter = "All Files (*.*)|*.*"
            sfd1.FileName = String.Empty
            If sfd1.ShowDialog = DialogResult.OK Then
                ' The False argument gives UTF-8 with no byte order mark, and the WriteAllText
                ' append flag of False replaces any existing file.
                Dim utf8 As New UTF8Encoding(False)
                My.Computer.FileSystem.WriteAllText(sfd1.FileName, xml, False, utf8)
            End If
        Catch ex As Exception
            MsgBox("Error While Attempting to Generate License. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub chkExpirationDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            DateTimePicker1.Enabled = True
            CheckBox2.Enabled = True
        Else
            DateTimePicker1.Enabled = False
            CheckBox2.Enabled = False
            ' Clearing CheckBox2 when the date is turned off means the online-only expiration flag
            ' can never be set without an expiration date.
            CheckBox2.Checked = False
        End If
    End Sub

#End Region

#Region "Developer License Tab"

    Private Sub btnDeveloperLicensePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ofd1.Filter = "All Files (*.*)|*.*"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog <> DialogResult.OK Then Return
        txtDeveloperLicensePath.Text = ofd1.FileName
    End Sub

    Private Sub btnLoadDeveloperLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        LoadLicenseFile()
    End Sub

    Private Sub LoadLicenseFile()
        Try
            Dim fileContents As String = My.Computer.FileSystem.ReadAllText(txtDeveloperLicensePath.Text)
            ' The new text stays in DeveloperLicense even if validation fails, so later
            ' validations in this session use it.
            DeveloperLicense.LicenseXML = fileContents
            If DeveloperLicense.ValidateDeveloperLicense = True Then
                ' The path is stored only after the license validates, which is what lets
                ' LoadDeveloperLicense find it on the next start.
                My.Computer.Registry.SetValue(Hardcode.DevLicenseRegKeyPath, Hardcode.DevLicenseRegKeyName, txtDeveloperLicensePath.Text)
                ' Rerunning the startup display hides the purchase button and tab now that the
                ' license is valid.
                LoadInitialInfo()
                MsgBox("Developer license loaded successfully.", MsgBoxStyle.Information)
            Else
                MsgBox("Sorry, invalid developer license. Generate another license with Treeks Licensing System using your private key that came with setup and try again.", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Process.Start("http://www.toolbox-vendor.example/")
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Process.Start("http://www.toolbox-vendor.example/help.shtml")
    End Sub

    Private Sub btnContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Process.Start("http://www.toolbox-vendor.example/contact.shtml")
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        Process.Start("http://www.toolbox-vendor.example/purchase.shtml")
    End Sub

#End Region

#Region "COMREG"

    Private Sub btnCopyTLL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyTLL.Click
        Try
            Dim SystemFolder As String = GetSystemFolder()
            Dim final As String = SystemFolder & "TreeksLicensingLibrary.dll"
            Dim sysdll As String = GetInstallFolder() & Hardcode.LibFilenameTemplate
            Dim finaldll As String = SystemFolder & Hardcode.LibFilenameTemplate
            ' If the overwrite box is unchecked and the target exists, File.Copy throws and the
            ' message below reports it. A failure on the second copy leaves the first file already
            ' in place.
            IO.File.Copy(GetLibraryPath(), final, Me.chkOverwriteFile.Checked)
            IO.File.Copy(sysdll, finaldll, Me.chkOverwriteFile.Checked)
            MsgBox("Files copied.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Error while copying files. " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' The returned string is only displayed. btnRegisterCOM builds its command again from
    ''' GetRegEXE and GetRegArgs, so editing txtCOMProcess does not change what runs.
    ''' </summary>
    Public Function GenerateCOMREGStartString() As String
        Return GetRegEXE() & " " & GetRegArgs()
    End Function

    Public Function GetRegEXE() As String
        Dim WindowsFolder As String = Environment.GetEnvironmentVariable(Hardcode.WindowsEnvironmentVariable)
        If WindowsFolder.EndsWith("\") = False Then WindowsFolder &= "\"
        Dim ActualFileName As String = "regsvr32.exe"
        ' With rbNET4 checked, the path points at RegAsm in the Windows folder's .NET 4 framework
        ' directory. Otherwise regsvr32 in the Windows folder itself is used.
        If Me.rbNET4.Checked = True Then ActualFileName = "Microsoft.NET\Framework\v4.0.30319\RegAsm.exe"
        Return WindowsFolder & ActualFileName
    End Function

    Public Function GetRegArgs() As String
        ' The library that btnCopyTLL copied to the system folder, quoted so that its path reaches
        ' the tool as one argument.
        ' /s suppresses the registration tool's own message boxes; its text is read from the
        ' redirected streams, and its exit code tells the result where it prints nothing.
        Return "/s """ & GetSystemFolder() & "TreeksLicensingLibrary.dll"""
    End Function

    ''' <summary>Where btnCopyTLL copies the library and GetRegArgs registers it.</summary>
    Private Function GetSystemFolder() As String
        Dim SystemFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        If SystemFolder.EndsWith("\") = False Then SystemFolder &= "\"
        Return SystemFolder
    End Function

    Private Sub rbNET4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNET4.CheckedChanged
        ' Switching options raises CheckedChanged on both radio buttons, and either handler
        ' rebuilds the same displayed command from the current selection.
        Me.txtCOMProcess.Text = GenerateCOMREGStartString()
    End Sub

    Private Sub rbNET2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNET2.CheckedChanged
        Me.txtCOMProcess.Text = GenerateCOMREGStartString()
    End Sub

    Private Sub btnRegisterCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegisterCOM.Click
        Dim psi As New Diagnostics.ProcessStartInfo
        Dim p As New Diagnostics.Process
        psi.FileName = GetRegEXE()
        psi.Arguments = GetRegArgs()
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        ' Console tools write in the OEM code page, so both streams are decoded with it to keep
        ' non-ASCII text readable.
        psi.StandardErrorEncoding = Encoding.GetEncoding(Globalization.CultureInfo.CurrentCulture.TextInfo.OEMCodePage)
        psi.StandardOutputEncoding = Encoding.GetEncoding(Globalization.CultureInfo.CurrentCulture.TextInfo.OEMCodePage)
        ' Redirecting the output streams requires UseShellExecute to be False.
        psi.UseShellExecute = False
        psi.CreateNoWindow = True

        p.StartInfo = psi
        Try
            ' A missing executable or a refused start is caught here, and the handler stops before
            ' any stream is read.
            p.Start()
        Catch ex As Exception
            MsgBox("Error while registering. " & ex.Message, MsgBoxStyle.Exclamation)
            Return
        End Try

        Dim output As String = p.StandardOutput.ReadToEnd
        Dim errors As String = p.StandardError.ReadToEnd
        ' Both streams are read to the end first, and ExitCode is only read after WaitForExit has
        ' returned.
        p.WaitForExit()

        Dim FinalString As String = output
        ' Error output is shown only when standard output is empty, and the exit code when both are.
        If FinalString = String.Empty Then FinalString = errors
        If FinalString = String.Empty Then FinalString = If(p.ExitCode = 0, "Registration succeeded.", "Registration failed. Exit code: " & p.ExitCode)
        ' The icon follows the exit code even when the text shown came from the tool's own output.
        MsgBox(FinalString, If(p.ExitCode = 0, MsgBoxStyle.Information, MsgBoxStyle.Exclamation))

    End Sub

#End Region


End Class
