' Shows and edits the IP, mask, gateway, DHCP flag and DNS of the adapter numbered Index, reading
' and writing them through the main window's nm object. Index and fm1 must both be set before the
' form loads. Load fills the fields, and each Set button writes one group of settings and then
' closes the form. Results above ERROR_OFFSET are treated as errors and reported through
' fm1.ShowError.
Imports System.Windows.Forms

Namespace Sample
Public Class fmSetIP
    Public Const ERROR_OFFSET As Integer = &H70000000
    Public Const MaxC As Integer = 256
    Public Index As Integer
    ''' <summary>
    ''' The main window, set with Index; held as Object, so its nm is read into an early-bound NManClass.
    ''' </summary>
    Public fm1 As Object

    Private Sub fmSetIP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim nm As NManagerLib.NManClass = fm1.nm
        ' Each output string is pre-filled with MaxC spaces and passed with MaxC as its capacity,
        ' then run through fm1.TrimBuffer before use.
        Dim sAdapterName As String = Space(MaxC)
        Dim res As Integer = nm.GetAdapterName(Index, sAdapterName, MaxC)
        ' A failed name lookup is not fatal: the title falls back to "IP Settings" and loading
        ' continues.
        If res > ERROR_OFFSET Then
            Me.Text = "IP Settings"
        Else
            fm1.TrimBuffer(sAdapterName)
            Me.Text = sAdapterName
        End If

        Dim sIP As String = Space(MaxC)
        Dim sMask As String = Space(MaxC)
        Dim sGate As String = Space(MaxC)
        Dim isDHCP As Integer
        res = nm.GetAdapterIPInfo(Index, sIP, sMask, sGate, isDHCP, MaxC)
        If res > ERROR_OFFSET Then
            fm1.ShowError("GetAdapterIPInfo", res)
            ' Returning here leaves the fields unfilled and skips the DNS read.
            Return
        End If

        fm1.TrimBuffer(sIP)
        fm1.TrimBuffer(sMask)
        fm1.TrimBuffer(sGate)
        edIP.Text = sIP
        edMask.Text = sMask
        edGate.Text = sGate
        ' Any nonzero flag counts as DHCP on.
        cbDHCP.Checked = (isDHCP <> 0)

        Dim sDNS As String = Space(MaxC)
        res = nm.GetAdapterDNS(Index, sDNS, MaxC)
        If res > ERROR_OFFSET Then
            fm1.ShowError("GetAdapterDNS", res)
            Return
        End If

        fm1.TrimBuffer(sDNS)
        edDNS.Text = sDNS
    End Sub

    Private Sub bkSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkSet1.Click
        Dim nm As NManagerLib.NManClass = fm1.nm
        Dim isDHCP As Integer
        If cbDHCP.Checked Then
            isDHCP = 1
        Else
            isDHCP = 0
        End If

        Dim res As Integer = nm.SetAdapterIPInfo(Index, edIP.Text, edMask.Text, edGate.Text, isDHCP)
        If res > ERROR_OFFSET Then
            fm1.ShowError("SetAdapterIPInfo", res)
        End If
        ' The form closes whether or not the write succeeded.
        Me.Close()
    End Sub

    Private Sub bkSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkSet2.Click
        Dim nm As NManagerLib.NManClass = fm1.nm
        Dim res As Integer = nm.SetAdapterDNS(Index, edDNS.Text)
        If res > ERROR_OFFSET Then
            fm1.ShowError("SetAdapterDNS", res)
        End If
        ' As with the IP settings, the form closes even after a reported error.
        Me.Close()
    End Sub

    Private Sub bkClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
