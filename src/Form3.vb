' Drives a licensing tool window that creates, loads and exports the key pair used to sign
' licenses, builds signed license XML from the entered fields, verifies a license file against a
' public key typed into the form, and installs a developer license whose path is kept in the
' current user's registry. The form-level signingKey is shared by the key buttons and by license
' generation, so the key last created or loaded signs the next license. On load the developer
' license is read before LoadVersionData checks it, and a hash of a file beside the executable
' sets a status label.
Imports System.IO
Imports TreeksLicensingLibrary

Public Class Form3

    ''' <summary>
    ''' A key exists from construction, so the export and sign buttons work even before any key is
    ''' created or loaded; Button1 replaces it and Button2 loads a file into this same object.
    ''' </summary>
    Private signingKey As LicenseSigningKey = New LicenseSigningKey()

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters: LoadVersionData validates whatever DeveloperLicense.LicenseXML holds, so
        ' the license must be read first.
        LoadDeveloperLicense()
        LoadIntegrityInfo()
        LoadVersionData()
    End Sub

    Private Sub LoadDeveloperLicense()

        Dim licenseFilePath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Treeks Licensing Library\", "Developer Toolbox License Path", String.Empty)

        ' With no stored path, or a path whose file is gone, the text box and LicenseXML are left
        ' untouched and the form behaves as unlicensed.
        If licenseFilePath = String.Empty OrElse File.Exists(licenseFilePath) = False Then
            Return
        End If

        txtDeveloperLicensePath.Text = licenseFilePath

        Dim licenseXML As String = My.Computer.FileSystem.ReadAllText(licenseFilePath)
        DeveloperLicense.LicenseXML = licenseXML
    End Sub

    Private Sub LoadVersionData()
        lblLibVersion.Text = "Lib Version: " & VersionInfo.AssemblyVersion.ToString
        lblToolboxVersion.Text = "LibraryToolbox " & My.Application.Info.Version.ToString

        ' A valid developer license hides the purchase button and removes TabPage4;
        ' SaveDeveloperLicense calls this again so the change shows without reopening the form.
        If DeveloperLicense.ValidateDeveloperLicense = True Then
            btnPurchase.Visible = False
            TabControl1.TabPages.Remove(TabPage4)
        End If
    End Sub

    Private Sub LoadIntegrityInfo()
        Dim hasher As TreeksLicensingLibrary.SHA1 = New TreeksLicensingLibrary.SHA1
        ' The hash of the file from GetRegAsmPath is shown, then compared as text with
        ' txtValidHash, so the two strings must match exactly, including case and formatting.
        Me.txtActualHash.Text = hasher.hashOfFile(GetRegAsmPath())

        If txtActualHash.Text = txtValidHash.Text Then
            lblIntegrityCheck.Text = "Licensing Validated!"
            lblIntegrityCheck.ForeColor = Color.Green
        Else
            lblIntegrityCheck.Text = "Security alert! This product is NOT licensed! Invalid Hash!"
            lblIntegrityCheck.ForeColor = Color.Red
        End If
    End Sub

    Private Function GetRegAsmPath() As String

        ' The folder comes from the running assembly's location, not the current directory, so the
        ' check does not depend on where the program was started from.
        Dim regasmFolder As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        ' Adds a separator only when one is missing, so a folder such as a drive root that already
        ' ends in a backslash does not get a doubled one.
        If regasmFolder.EndsWith("\") = False Then
            regasmFolder &= "\"
        End If
        Return regasmFolder & "RegAsm.exe"
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The new key replaces the one in use only once it is saved, so cancelling keeps the old one.
        Dim newKey As LicenseSigningKey = New LicenseSigningKey()

        sfd1.Filter = "Xml Documents (*.xml)|*.xml"
        sfd1.FileName = String.Empty
        If sfd1.ShowDialog = DialogResult.OK Then
            newKey.SaveFile(sfd1.FileName)
            signingKey = newKey
            MsgBox("Key Saved!", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ofd1.Filter = "Xml Documents (*.xml)|*.xml"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog = DialogResult.OK Then
            ' LoadFile is called on the existing signingKey rather than on a new object, so it
            ' loads into the key that Button8 will sign with.
            signingKey.LoadFile(ofd1.FileName)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        MsgBox(signingKey.PrivateKeyXML, MsgBoxStyle.Information)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        My.Computer.Clipboard.SetText(signingKey.PrivateKeyXML)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Computer.Clipboard.SetText(signingKey.PublicKeyXML)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        txtHWID.Text = HardwareID.ActualHardwareID
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' For a 25-character string a dash follows positions 5, 10, 15, 20 and 25, giving five
        ' groups of five; the trailing dash after the last group is trimmed below, leaving 29
        ' characters.
        Dim serialChars As String = GenerateRandomString(25)
        txtSerial.Text = String.Empty

        For i As Integer = 0 To serialChars.Length - 1
            If (i + 1) Mod 5 = 0 Then
                txtSerial.Text &= serialChars(i) & "-"
            Else
                txtSerial.Text &= serialChars(i)
            End If
        Next

        If txtSerial.Text.EndsWith("-") Then
            ' Mid is 1-based, so taking Length - 1 characters from position 1 drops only the final
            ' dash.
            txtSerial.Text = Mid(txtSerial.Text, 1, txtSerial.Text.Length - 1)
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ofd1.Filter = "Xml Documents (*.xml)|*.xml"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog = DialogResult.OK Then
            txtVerPath.Text = ofd1.FileName
        End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            ' The public key is taken from the text box on each click; an empty or malformed key,
            ' or an empty or unreadable path, ends up in the Catch below.
            Dim lv As LicenseVerification = New LicenseVerification(Me.txtPublicKey.Text)
            Dim licenseXml As String = My.Computer.FileSystem.ReadAllText(txtVerPath.Text)

            Dim msg As String = String.Empty

            ' The reason shown on failure is whatever msg holds after VerifyLicenseXML returns.
            If lv.VerifyLicenseXML(licenseXml, msg, Nothing) Then
                MsgBox("Congrats, license is legit!" & vbCrLf & vbCrLf & "This line was added by you in the BasicExample." & vbCrLf & "(hint - you can deserialze the Xml using License.DeserializeLicense and do what you want with the license info)", MsgBoxStyle.Information)
            Else
                MsgBox("Security alert!" & vbCrLf & vbCrLf & "Reason: " & msg, MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgBox("Security alert! Unable to decrypt the license!" & vbCrLf & "Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            Dim lic As License = New License

            lic.ProductName = txtProductName.Text
            lic.OwnerName = txtOwner.Text
            lic.SerialNumber = txtSerial.Text
            lic.Restrictions = txtRestrictions.Text
            lic.HardwareID = txtHWID.Text
            lic.LicenseInfo1 = txtInfo1.Text
            lic.LicenseInfo2 = txtInfo2.Text
            lic.LicenseInfo3 = txtInfo3.Text
            ' Because CheckBox1_CheckedChanged clears CheckBox2 when no expiration is chosen, this
            ' flag can only be True when an expiration date is also set.
            lic.ExpirationCheckOnlineOnly = CheckBox2.Checked
            ' Without the check box, ExpirationDate is never assigned and keeps the License
            ' default.
            If CheckBox1.Checked Then
                lic.ExpirationDate = DateTimePicker1.Value
            End If


            ' Signing happens before the save dialog, so a signing error aborts before any file is
            ' chosen, and cancelling the dialog discards the signed XML.
            Dim xml As String = lic.GeneratedSignedLicenseXML(signingKey)

            sfd1.Filter = "Xml Documents (*.xml)|*.xml"
            sfd1.FileName = String.Empty
            If sfd1.ShowDialog = DialogResult.OK Then
                ' False overwrites an existing file rather than appending to it.
                My.Computer.FileSystem.WriteAllText(sfd1.FileName, xml, False)
            End If
        Catch ex As Exception
            MsgBox("Unable to save license!" & vbCrLf & "Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ofd1.Filter = "Xml Documents (*.xml)|*.xml"
        ofd1.FileName = String.Empty
        If ofd1.ShowDialog = DialogResult.OK Then
            Me.txtDeveloperLicensePath.Text = ofd1.FileName
        End If
    End Sub

    Private Sub btnSaveDeveloperLicenseToRegistry(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        SaveDeveloperLicense()
    End Sub

    Private Sub SaveDeveloperLicense()
        Try
            ' The file is read and validated before anything is stored, so an invalid license
            ' never replaces the path saved in the registry.
            Dim licenseXML As String = My.Computer.FileSystem.ReadAllText(txtDeveloperLicensePath.Text)
            DeveloperLicense.LicenseXML = licenseXML

            If DeveloperLicense.ValidateDeveloperLicense Then
                ' The stored path is what LoadDeveloperLicense reads on the next start.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Treeks Licensing Library\", "Developer Toolbox License Path", txtDeveloperLicensePath.Text)
                LoadVersionData()
                MsgBox("Developer license installed!", MsgBoxStyle.Information)
            Else
                MsgBox("Invalid developer license!", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Security alert! Unable to decrypt the license!" & vbCrLf & "Error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Process.Start with an address opens it in the default browser; Button14, Button15 and
        ' btnPurchase open the same address.
        System.Diagnostics.Process.Start("http://www.findsounds.com/FindSound.p?do=submit&sound=4labels&submitSearch=search&a69.x=53&a69.y=11")
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        System.Diagnostics.Process.Start("http://www.findsounds.com/FindSound.p?do=submit&sound=4labels&submitSearch=search&a69.x=53&a69.y=11")
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        System.Diagnostics.Process.Start("http://www.findsounds.com/FindSound.p?do=submit&sound=4labels&submitSearch=search&a69.x=53&a69.y=11")
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click
        System.Diagnostics.Process.Start("http://www.findsounds.com/FindSound.p?do=submit&sound=4labels&submitSearch=search&a69.x=53&a69.y=11")
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Me.DateTimePicker1.Enabled = True
            CheckBox2.Enabled = True
        Else
            Me.DateTimePicker1.Enabled = False
            CheckBox2.Enabled = False
            ' Unchecking here keeps Button8 from saving an online-only expiration check for a
            ' license that has no expiration date.
            CheckBox2.Checked = False
        End If
    End Sub
End Class
