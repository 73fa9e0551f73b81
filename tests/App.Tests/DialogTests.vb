Namespace Sample.Tests
''' <summary>
''' Helpers that drive the dialogs the way a user would, by finding controls by name and clicking
''' them.
''' </summary>
Module Ui
    ''' <summary>
    ''' Opens a dialog as fmMain does before ShowDialog: fm1 set, then shown (here without a modal loop).
    ''' </summary>
    Public Function Open(Of T As Form)(ByVal dlg As T, ByVal fm As fmMain) As T
        ' Late-bound assignment, because the constraint T As Form does not expose fm1; a dialog
        ' without an fm1 member fails here at run time.
        CObj(dlg).fm1 = fm
        ' Show instead of ShowDialog, so the test keeps running and can read and click controls
        ' itself.
        dlg.Show()
        Return dlg
    End Function

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        ' Only direct children of parent are searched; a missing name leaves Nothing and fails on
        ' PerformClick.
        CType(parent.Controls(name), Button).PerformClick()
    End Sub
End Module

''' <summary>
''' fmMain with ShowError recorded instead of shown in a message box.
''' </summary>
Public Class RecordingMain
    Inherits fmMain
    ''' <summary>
    ''' Last values passed to ShowError; they stay Nothing and 0 if no error is reported.
    ''' </summary>
    Public ErrorApi As String
    Public ErrorCode As Integer

    ''' <summary>
    ''' Shadows hides the base method rather than overriding it, so this version runs only where the
    ''' call resolves to RecordingMain.
    ''' </summary>
    Public Shadows Sub ShowError(ByVal api As String, ByVal err As Integer)
        ErrorApi = api
        ErrorCode = err
    End Sub
End Class

Public Class fmSetIPTests
    <Fact>
    Public Sub SetStoresAddressesThenDnsAndTheMainWindowShowsThem()
        Using fm As New fmMain()
            fm.Show()
            ' The first adapter row; sub-items 2 to 5 hold the IP, mask, gateway and DHCP flag
            ' that the dialog copies.
            Dim row As ListViewItem = CType(fm.Controls("lv"), ListView).Items(0)
            Dim dlg As fmSetIP = Open(New fmSetIP(), fm)
            Assert.Equal(row.Text, dlg.Text)
            Assert.Equal(row.SubItems(2).Text, dlg.Controls("edIP").Text)
            Assert.Equal(row.SubItems(3).Text, dlg.Controls("edMask").Text)
            Assert.Equal(row.SubItems(4).Text, dlg.Controls("edGate").Text)
            ' Any DHCP text other than "0" means the box starts checked.
            Assert.Equal(row.SubItems(5).Text <> "0", CType(dlg.Controls("cbDHCP"), CheckBox).Checked)
            Assert.Equal(fm.Controls("lbDNS").Text, dlg.Controls("edDNS").Text)

            dlg.Controls("edIP").Text = "127.0.0.2"
            dlg.Controls("edMask").Text = "255.255.255.0"
            dlg.Controls("edGate").Text = "127.0.0.1"
            CType(dlg.Controls("cbDHCP"), CheckBox).Checked = True
            Click(dlg, "bkSet1")
            Assert.True(dlg.IsDisposed)
            ' A new dialog is needed because bkSet1 disposed the first one; DNS is applied
            ' separately through bkSet2.
            dlg = Open(New fmSetIP(), fm)
            dlg.Controls("edDNS").Text = "127.0.0.53,127.0.0.54"
            Click(dlg, "bkSet2")

            ' The labels show the applied settings only after a refresh; the checked DHCP box
            ' reads back as "1".
            Click(fm, "bkRefresh")
            Assert.Equal("127.0.0.2", fm.Controls("lbIP").Text)
            Assert.Equal("255.255.255.0", fm.Controls("lbMask").Text)
            Assert.Equal("127.0.0.1", fm.Controls("lbGateway").Text)
            Assert.Equal("1", fm.Controls("lbDHCP").Text)
            Assert.Equal("127.0.0.53,127.0.0.54", fm.Controls("lbDNS").Text)
        End Using
    End Sub

    <Fact>
    Public Sub MalformedAddressShowsTheErrorAndChangesNothing()
        Using fm As New RecordingMain()
            fm.Show()
            Dim ip As String = fm.Controls("lbIP").Text
            Dim dlg As fmSetIP = Open(New fmSetIP(), fm)
            ' 256 is outside the 0 to 255 octet range.
            dlg.Controls("edIP").Text = "127.0.0.256"
            Click(dlg, "bkSet1")
            Assert.Equal("SetAdapterIPInfo", fm.ErrorApi)
            Assert.True(fm.ErrorCode > fmSetIP.ERROR_OFFSET)
            ' The dialog closes even when the change fails, and the refresh below shows the
            ' address unchanged.
            Assert.True(dlg.IsDisposed)
            Click(fm, "bkRefresh")
            Assert.Equal(ip, fm.Controls("lbIP").Text)
        End Using
    End Sub
End Class

Public Class fmPingTests
    <Fact>
    Public Sub PingAnswersForLocalhostAndNotForAnUnresolvedName()
        Using fm As New fmMain()
            fm.Show()
            Dim dlg As fmPing = Open(New fmPing(), fm)
            Assert.Equal("localhost", dlg.Controls("edPing").Text)
            Click(dlg, "bkPing")
            ' Only the prefix is checked, since the rest of the text varies from run to run.
            Assert.StartsWith("Ping OK, ", dlg.Controls("lbRes").Text)

            ' A name under the reserved .invalid domain never resolves, so the dialog reports the
            ' lookup failure and stays open.
            dlg.Controls("edPing").Text = "nohost.invalid"
            Click(dlg, "bkPing")
            Assert.Equal("Cannot get IP of the Host", dlg.Controls("lbRes").Text)
        End Using
    End Sub
End Class
End Namespace
