' Pings the host typed into edPing through the main window's nm object and shows the outcome in
' lbRes. fm1 must be set before the Ping button is clicked, because the handler reads nm from it.
Imports System.Windows.Forms

Namespace Sample
Public Class fmPing

    ''' <summary>
    ''' Codes above ERROR_OFFSET are errors, and the three named ones get their own messages.
    ''' </summary>
    Public Const ERROR_OFFSET As Integer = &H70000000
    Public Const ERROR_PINGTIMEOUT As Integer = ERROR_OFFSET + &H6
    Public Const ERROR_PINGFAIL As Integer = ERROR_OFFSET + &H7
    Public Const ERROR_HOSTRESOLVE As Integer = ERROR_OFFSET + &H8
    ''' <summary>
    ''' The main window, set before each showing; held as Object, so its nm is read into an early-bound NManClass.
    ''' </summary>
    Public fm1 As Object

    Private Sub bkPing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkPing.Click
        lbRes.Text = ""
        ' Repaints so the cleared result shows before the ping call blocks the UI thread.
        Me.Refresh()
        edPing.Focus()

        Dim S As String = edPing.Text.Trim()
        If S = "" Then
            MsgBox("Please specify Host!")
            Return
        End If
        Dim nm As NManagerLib.NManClass = fm1.nm
        Dim res As Integer = nm.Ping(S, 3500)

        ' Any other result is the reply time in milliseconds.
        If res > ERROR_OFFSET Then
            If res = ERROR_PINGTIMEOUT Then
                lbRes.Text = "Ping Failed: Timeout"
            ElseIf res = ERROR_PINGFAIL Then
                lbRes.Text = "Ping Failed"
            ElseIf res = ERROR_HOSTRESOLVE Then
                lbRes.Text = "Cannot get IP of the Host"
            Else
                ' Unlisted codes are shown in hex, so &H70000009 gives "Error #70000009".
                lbRes.Text = "Error #" & Hex(res)
            End If
        Else
            'Time to reply
            If res = 0 Then
                ' A zero reply time is reported as under 1 ms rather than as 0 ms.
                lbRes.Text = "Ping OK, Time < 1ms"
            Else
                lbRes.Text = "Ping OK, Time = " & res.ToString() & "ms"
            End If
        End If
    End Sub

    Private Sub fmPing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbRes.Text = ""
        edPing.Focus()
    End Sub

    Private Sub bkClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
