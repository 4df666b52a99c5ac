Imports LibraryToolbox

''' <summary>
''' frmMain as the program starts it: shown, so that its Load handler runs. windir is set first,
''' since frmMain's constructor reads it.
''' </summary>
Public Class FrmMainTests

    Private Const WindowsFolder As String = "/tmp/windows"

    Private Shared Function ShowMainForm() As frmMain
        Environment.SetEnvironmentVariable("windir", WindowsFolder)
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub StartUp_FillsVersionLabels_AndKeepsDemoModeWithoutDeveloperLicense()
        Using f As frmMain = ShowMainForm()
            Assert.Equal("Treeks Licensing Library " & VersionInfo.AssemblyVersion.ToString, f.lblLibVersion.Text)
            Assert.Matches("^Treeks Licensing System Toolbox \d+\.\d+\.\d+\.\d+$", f.lblToolboxVersion.Text)
            Assert.Contains(f.TabPage4, f.TabControl1.TabPages.Cast(Of Windows.Forms.TabPage))
            f.TabControl1.SelectedTab = f.TabPage7
            Assert.True(f.btnPurchase.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GenerateSerial_GivesFiveGroupsOfFive()
        Using f As frmMain = ShowMainForm()
            f.TabControl1.SelectedTab = f.TabPage2
            f.Button5.PerformClick()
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
            Assert.False(f.CheckBox2.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterCOMPreview_NamesTheToolOfEachRadioButton()
        Using f As frmMain = ShowMainForm()
            f.rbNET2.Checked = True
            Assert.Equal(WindowsFolder & "\regsvr32.exe /s " & WindowsFolder & "\DeveloperLicense.xml", f.txtCOMProcess.Text)
            f.rbNET4.Checked = True
            Assert.Equal(WindowsFolder & "\regsvr64.exe /s " & WindowsFolder & "\DeveloperLicense.xml", f.txtCOMProcess.Text)
        End Using
    End Sub

End Class
