' A chat window for one contact that shows the contact's nick and number and keeps a running
' history. Outgoing text gets a blue own-nick prefix and is passed to the native SendMSG as a
' colon-separated record. Incoming text arrives through addMSG with a red contact-nick prefix.
' Closing only hides the form, so its history survives.
Imports System.Runtime.InteropServices 'Namespace for DllImport

Public Class msg_wnd
    Dim g_nick As String
    Dim g_me_nick As String
    Dim g_UIC As Int64
    Dim g_me_UIC As Int64

    ''' <summary>
    ''' The message is marshalled as an ANSI string, and the object pointer is passed by reference.
    ''' </summary>
    Private Declare Ansi Function SendMSG Lib "WSC.dll" (ByRef objptr As Int64, ByVal sMsg As String) As Integer

    Public Sub New(ByVal nick As String, ByVal UIC As Int64, ByVal me_nick As String, ByVal me_UIC As Int64, ByRef objptr As Int64)


        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        g_nick = nick
        g_UIC = UIC
        g_me_nick = me_nick
        g_me_UIC = me_UIC
    End Sub

    Private Sub msg_wnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblNickName.Text = g_nick
        lblUIC.Text = g_UIC.ToString
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click

        Dim msg As String

        rtbHistory.AppendText(vbCrLf)
        rtbHistory.SelectionColor = Color.Blue

        ' When the limit would be exceeded, only the prefix is skipped; the typed text is still
        ' appended and sent.
        If rtbSend.SelectedText.Length + (rtbHistory.TextLength) > rtbHistory.MaxLength Then
            MessageBox.Show("The text to paste in is larger than the maximum number of characters allowed")
        Else
            rtbHistory.AppendText(g_me_nick & " >>  ")
        End If
        rtbHistory.SelectionColor = Color.Black
        rtbHistory.AppendText(rtbSend.Text)

        ' Collapsing the selection at the end makes later colour changes apply to newly appended
        ' text.
        rtbHistory.Select(rtbHistory.TextLength, 0)
        ' For example, own number 5, contact 9 and text "hi" give "106:5:9:hi".
        msg = ("106:" & g_me_UIC.ToString & ":" & g_UIC.ToString & ":" & rtbSend.Text)
        SendMSG(data.objptr, msg)
        rtbSend.Clear()
        rtbHistory.Focus()
        rtbSend.Focus()

    End Sub

    Public Sub addMSG(ByVal msg As String)

        rtbHistory.Focus()
        rtbHistory.AppendText(vbCrLf)
        rtbHistory.SelectionColor = Color.Red
        rtbHistory.AppendText(g_nick & " <<  ")
        rtbHistory.SelectionColor = Color.Black
        rtbHistory.AppendText(msg)
        rtbSend.Focus()

    End Sub

    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHide.Click
        Me.Hide()
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling the close keeps the form alive, so addMSG can still append to it after the
        ' user closes it.
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
