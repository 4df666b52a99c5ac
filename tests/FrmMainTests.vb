Imports LibraryToolbox

''' <summary>
''' frmMain as the program starts it: shown, so that its Load handler runs. windir is set first,
''' since frmMain's constructor reads it.
''' </summary>
Public Class FrmMainTests

    ''' <summary>
    ''' Every ShowMainForm resets windir to this folder, so a windir changed by one test never
    ''' reaches the next.
    ''' </summary>
    Private Const WindowsFolder As String = "/tmp/windows"

    Private Shared Function ShowMainForm() As frmMain
        Environment.SetEnvironmentVariable("windir", WindowsFolder)
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs a click that opens a modal dialog, closes that dialog (a file dialog answers Cancel)
    ''' and returns the text of the message box, read from Mono's own field for it.
    ''' </summary>
    Private Shared Function CloseDialog(ByVal click As Action) As String
        Dim message As String = Nothing
        ' The click blocks inside the dialog's modal loop, which still delivers timer ticks, so
        ' the tick polls every 100 ms for the dialog.
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' The latest modal form in OpenForms is the dialog this click
                                   ' opened; with none open yet, the tick returns and the next one
                                   ' looks again.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal)
                                   If dialog Is Nothing Then Return
                                   ' Stopping before Close makes each call close one dialog only.
                                   t.Stop()
                                   ' A form without that field, such as a file dialog, leaves
                                   ' message Nothing instead of throwing.
                                   message = dialog.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(dialog)
                                   dialog.Close()
                               End Sub
            t.Start()
            click()
        End Using
        Return message
    End Function

    <Fact>
    Public Sub StartUp_FillsVersionLabels_AndKeepsDemoModeWithoutDeveloperLicense()
        ' Without a developer license the form stays in demo mode, keeping TabPage4 and the
        ' purchase button.
        Using f As frmMain = ShowMainForm()
            Assert.Equal("Treeks Licensing Library " & VersionInfo.AssemblyVersion.ToString, f.lblLibVersion.Text)
            Assert.Matches("^Treeks Licensing System Toolbox \d+\.\d+\.\d+\.\d+$", f.lblToolboxVersion.Text)
            Assert.Contains(f.TabPage4, f.TabControl1.TabPages.Cast(Of Windows.Forms.TabPage))
            ' Visible reports True only when every parent is shown too, so the button's tab is
            ' selected before it is checked.
            f.TabControl1.SelectedTab = f.TabPage7
            Assert.True(f.btnPurchase.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub CreateKey_CancellingTheSaveDialog_KeepsTheKeyInUse()
        Using f As frmMain = ShowMainForm(), f3 As New Form3
            f3.Show()
            For Each keyButtons As Button() In {New Button() {f.Button1, f.Button3}, New Button() {f3.Button1, f3.Button3}}
                Dim before As String = CloseDialog(AddressOf keyButtons(1).PerformClick)
                Assert.Contains("<RSAKeyValue>", before)
                ' Cancelling the save dialog that key creation opens must leave the old key in
                ' use, so the shown key XML stays the same.
                CloseDialog(AddressOf keyButtons(0).PerformClick)
                Assert.Equal(before, CloseDialog(AddressOf keyButtons(1).PerformClick))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub GenerateSerial_GivesFiveGroupsOfFive()
        Using f As frmMain = ShowMainForm()
            ' PerformClick acts only on a control that can be selected, so the button's tab is
            ' shown before the click.
            f.TabControl1.SelectedTab = f.TabPage2
            f.Button5.PerformClick()
            ' Five groups of five characters from A-Z and 0-9, joined by four hyphens: 29
            ' characters in all.
            Assert.Matches("^[A-Z0-9]{5}(-[A-Z0-9]{5}){4}$", f.txtSerial.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GenerateHardwareID_FillsThisMachinesID()
        Using f As frmMain = ShowMainForm()
            f.TabControl1.SelectedTab = f.TabPage2
            f.Button7.PerformClick()
            Assert.Matches("^[0-9A-F]{40}$", f.txtHWID.Text)
            Assert.Equal(HardwareID.ActualHardwareID, f.txtHWID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExpirationBox_EnablesDateAndOnlineCheck_AndUncheckingClearsOnlineCheck()
        Using f As frmMain = ShowMainForm()
            f.CheckBox1.Checked = True
            Assert.True(f.DateTimePicker1.Enabled)
            Assert.True(f.CheckBox2.Enabled)
            f.CheckBox2.Checked = True

            f.CheckBox1.Checked = False
            Assert.False(f.DateTimePicker1.Enabled)
            Assert.False(f.CheckBox2.Enabled)
            ' An online-only expiration check cannot stay on without an expiration date.
            Assert.False(f.CheckBox2.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterCOMPreview_NamesTheToolOfEachRadioButton_AndTheLibraryInTheSystemFolder()
        Using f As frmMain = ShowMainForm()
            ' Mono's system folder is an empty path.
            Dim args As String = " /s ""\TreeksLicensingLibrary.dll"""
            ' Each radio button picks its own tool under windir; the switch and library path stay
            ' the same.
            f.rbNET2.Checked = True
            Assert.Equal(WindowsFolder & "\regsvr32.exe" & args, f.txtCOMProcess.Text)
            f.rbNET4.Checked = True
            Assert.Equal(WindowsFolder & "\Microsoft.NET\Framework\v4.0.30319\RegAsm.exe" & args, f.txtCOMProcess.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterCOM_ReportsAToolThatCannotStart_AndASilentFailure()
        Using f As frmMain = ShowMainForm()
            f.TabControl1.SelectedTab = f.TabPage6
            ' Under /tmp/windows no registration tool exists, so the process cannot start and the
            ' form reports the error.
            Assert.StartsWith("Error while registering.", CloseDialog(AddressOf f.btnRegisterCOM.PerformClick))
            ' The stand-in prints nothing with /s, and no library lies in the system folder here.
            Environment.SetEnvironmentVariable("windir", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/windows")))
            ' The test relies on the click reading windir anew; the tool there exits 1 silently.
            Assert.Equal("Registration failed. Exit code: 1", CloseDialog(AddressOf f.btnRegisterCOM.PerformClick))
        End Using
    End Sub

End Class
