' Holds the program-wide state that every module shares: the signed-in user's identifiers and a
' table of chat windows. launchForm routes an incoming message, held in element 3 of its array,
' either to an existing window in msg_s or to a new one in the slot msg_s_count points to, after
' which that counter advances.
Option Strict Off
Option Explicit On 
Module data
    Public c_UIC As String
    Public c_UIC_R As String
    Public c_userName As String
    Public c_password As String
    Public c_nickName As String


    Public objptr As Long


    Public proc_msg(50) As String
    Public proc_msg_count As Integer = 0

    Public mmm As New Form1

    ''' <summary>
    ''' tester True reuses the window at k, dropping the message if that window was disposed;
    ''' otherwise a new window takes slot msg_s_count.
    ''' </summary>
    Public Sub launchForm(ByVal a() As String, ByVal nick As String, ByVal k As Integer, ByVal tester As Boolean)
        If tester = True Then
            If msg_s(k).msg_wnd.IsDisposed = False Then
                msg_s(k).msg_wnd.Show()
                msg_s(k).msg_wnd.Focus()
                msg_s(k).msg_wnd.addMSG(a(3))
            Else : Exit Sub
            End If
        Else
            ' The peer's name is the second space-separated word, so a nick of "from Ann" gives
            ' "Ann".
            Dim nick_A() As String = nick.Split(" ")
            ' launchMSG has to run first because it creates the window that the next lines use.
            ' a(1) becomes the Long UIC through the implicit conversion that Option Strict Off
            ' allows.
            msg_s(msg_s_count).launchMSG(nick_A(1), a(1))
            msg_s(msg_s_count).msg_wnd.Show()
            msg_s(msg_s_count).UIC = a(1)
            msg_s(msg_s_count).msg_wnd.addMSG(a(3))
            msg_s_count = msg_s_count + 1
        End If
    End Sub
    Public Structure msg_struct
        Public Sub launchMSG(ByVal nick As String, ByVal UIC As Long)
            msg_wnd = New msg_wnd(nick, UIC, c_nickName, c_UIC, objptr)
        End Sub
        Public UIC As Long
        Public msg_wnd As msg_wnd
    End Structure
    Public msg_s(100) As msg_struct
    Public msg_s_count As Integer = 0
    Public Sub ttt()
        mmm = New Form1
    End Sub
End Module
