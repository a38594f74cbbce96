Option Strict On
Public Class Main
    ''' <summary>
    ''' Matches processer's signature so the receiver can pass it to Invoke.
    ''' </summary>
    Delegate Sub HelperDelegate(ByVal working As String)
    Dim t1 As System.Threading.Thread

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Declare Function CreateWSC Lib "WSC.dll" (ByRef objptr As Long, _
                                                      ByVal port As Integer, _
                                                      ByVal serverName As String) As Long
    Private Declare Function GetSocket Lib "WSC.dll" (ByVal objptr As Long) As Integer
    Private Declare Sub SetSocket Lib "WSC.dll" (ByRef objptr As Long, _
                                                 ByVal temp As Integer)
    Private Declare Function SendMSG Lib "WSC.dll" (ByRef objptr As Long, ByVal sMsg As String) As Integer
    Private Declare Function IsRunning Lib "WSC.dll" (ByVal objptr As Long) As Boolean
    Private Declare Sub DestroyWSC Lib "WSC.dll" (ByRef objptr As Long)
    Private Declare Sub ShutdownClient Lib "WSC.dll" (ByVal objptr As Long, _
                                                      ByVal clientSocket As Integer)
    Private Declare Function RecieveMsg Lib "WSC.dll" (ByRef objptr As Long, ByVal delay As Integer) As String
#Region "initialization"
    ''' <summary>
    ''' Written by the receiver thread on every receive.
    ''' </summary>
    Private ctemp As String = " "
    Private count As Integer = 0
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim server As String = ""
        Dim port As Integer
        Me.MinimumSize = New System.Drawing.Size(150, 300) 'set forms minimum size
        Call load_ini.startUp(server, port, data.c_userName, data.c_password, data.c_nickName) 'get Neme, Nick & Pass Word
        ' CreateWSC's result replaces data.objptr. It must come before GetSocket, SetSocket and
        ' the receiver thread, which all use data.objptr.
        data.objptr = CreateWSC(data.objptr, port, server) 'when form loads create the class wooohooo wiht data
        SetSocket(data.objptr, GetSocket(data.objptr)) 'get the socket handle reference
        ' The receiver starts before the login is sent, so the mode 4 reply that fills the UIC
        ' label has a reader.
        t1 = New System.Threading.Thread(AddressOf reciever) 'set up reciever thread
        t1.Priority = Threading.ThreadPriority.Normal
        t1.Start() 'start the thread
        SendMSG(data.objptr, formatter(4, "")) 'login
        'load list into temp
        fake_BList(0) = 1000111
        fake_BList(1) = 1000122
        fake_BList(2) = 1000133
        fake_BList(3) = 1000144
        fake_BList(4) = 1000155
        fake_BList(5) = 1000166
        fake_BList(6) = 1000177
        fake_BList(7) = 1000188
        fake_BList(8) = 1000199
        fake_BList(9) = 1000200

    End Sub

    ''' <summary>
    ''' Row i of lvContacts maps to fake_BList(i). Ten rows use slots 0 to 9 of the 11 slots.
    ''' </summary>
    Private fake_BList(10) As Long
    Const fake_BList_Count As Integer = 6

#End Region
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize


    End Sub

    Private Sub mmuMainExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmuMainExit.Click
        Me.Close()
    End Sub
    Private Sub reciever()
        Dim helper As New HelperDelegate(AddressOf processer)
        While True
            ctemp = RecieveMsg(data.objptr, 50) 'trys to get message after 50 seconds with no 'signal" use loop so you dont deadlock
            ' processer writes to form controls, so it must run on the UI thread. EndInvoke blocks
            ' the receiver until processer returns, so messages are handled one at a time, in the
            ' order they arrive. BeginInvoke posts to the UI thread even while Load is still running
            ' (Mono raises Load before InvokeRequired turns True), so the login reply is not lost.
            If MyBase.IsHandleCreated Then
                Dim args(0) As Object
                args(0) = ctemp
                MyBase.EndInvoke(MyBase.BeginInvoke(helper, args))
            End If
        End While
    End Sub
    Private Sub Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    Public Sub processer(ByVal sMSG As String)
        Dim c_mode As Integer = 0 'determins message type
        If sMSG Is Nothing Then Exit Sub
        ' Incoming messages are colon-separated with the mode first; "4:1000111" gives mode 4 and
        ' sets the UIC to "1000111". At most four fields are split off, so a 106 message's text
        ' keeps the ':' it contains.
        Dim prsr1() As String = sMSG.Split(New Char() {":"c}, 4) 'parse the incomming message
        ' A message whose first field is not an integer is ignored.
        If Not Integer.TryParse(prsr1(0), c_mode) Then Exit Sub 'sets c_mode
        Select Case c_mode

#Region "UIC# reply" 'c_mode = 4
            Case 4
                If prsr1.Length < 2 Then Exit Sub
                data.c_UIC = prsr1(1) 'sets UIC number
                lblUICNumber.Text = data.c_UIC
                Exit Sub
#End Region

            Case 5
                Exit Sub
            Case 6
                Exit Sub
            Case 7
                Exit Sub
            Case 8
                Exit Sub
            Case 9
                Exit Sub
            Case 10
                Exit Sub
            Case 11
                Exit Sub
            Case 16
                Exit Sub
            Case 18
                Exit Sub
            Case 15
                Exit Sub
            Case 22
                Exit Sub
#Region "new msg. wnd launching point"
            Case 106
                Dim counter As Integer = 0
                Dim counter2 As Integer = 0
                Dim flag As Boolean = False
                Dim senderUIC As Double
                ' The sender UIC is parsed as Double and compared with the stored window UICs. The
                ' loop runs 0 To msg_s_count inclusive, and if several entries match, counter2
                ' keeps the last one.
                If prsr1.Length < 2 OrElse Not Double.TryParse(prsr1(1), senderUIC) Then Exit Sub
                For counter = 0 To data.msg_s_count
                    If data.msg_s(counter).UIC = senderUIC Then
                        flag = True
                        counter2 = counter
                    End If
                Next
                data.launchForm(prsr1, lvContacts.Items.Item(Array.IndexOf(fake_BList, CLng(senderUIC))).Text, counter2, flag)

#End Region
            Case 200 'High Bar / Lay Over Mode

                Exit Sub
            Case 201 'start timer

                Exit Sub
            Case 202 'stop timer (should be sent with "200") (I must do this otherwise the program will update many time reducing  preformance)

                Exit Sub
            Case 203 'update timer some time well after the "stop Timer" has been issued it ~1s per update

                Exit Sub


        End Select
    End Sub
    ''' <summary>
    ''' Builds an outgoing message as "mode:fields". With userName "a" and password "b", mode 4
    ''' gives "4:a:b". Modes 4, 100 and 107 ignore sMSG. Modes 8 and 9 return "", and any unlisted
    ''' mode returns "-1".
    ''' </summary>
    Public Function formatter(ByVal c_mode As Integer, ByVal sMSG As String) As String
        Dim sRet As String = ""
#Region "c_mode"
        Select Case c_mode
            Case 4
                sRet = "4:" & data.c_userName & ":" & data.c_password
            Case 5
                sRet = "5:" & data.c_UIC & ":" & sMSG
            Case 7
                sRet = "7:" & data.c_userName & ":" & sMSG
            Case 8, 9
            Case 10
                sRet = "10:" & data.c_userName & ":" & sMSG
            Case 11
                sRet = "11:" & data.c_userName & ":" & sMSG
            Case 16
                sRet = "16:" & data.c_userName & ":" & sMSG
            Case 18
                sRet = "18:" & data.c_nickName & ":" & data.c_UIC_R & ":" & sMSG
            Case 22
                sRet = "22:" & data.c_userName & ":" & sMSG
            Case 100
                sRet = "100:" & data.c_UIC
            Case 105
                sRet = "105:" & data.c_UIC & ":" & data.c_UIC_R & ":" & sMSG
            Case 107
                sRet = "107:" & data.c_UIC
            Case Else
                Return "-1"
        End Select
#End Region
        Return sRet
    End Function
#Region "manual control"

    Private Sub lvContacts_doubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvContacts.DoubleClick
        Dim selectItem As String = lvContacts.SelectedItems(0).Text
        Dim selectIndex As Integer = lvContacts.SelectedItems(0).Index
        ' Item text such as "(o) User1" splits on the space, so nick_A(1) is "User1", the name
        ' passed to the new window.
        Dim nick_A() As String = selectItem.Split(" "c)
        Dim flag As Boolean = False
        Dim counter As Integer = 0
        Dim counter2 As Integer = 0
        For counter = 0 To data.msg_s_count
            If data.msg_s(counter).UIC = fake_BList(selectIndex) Then
                counter2 = counter
                flag = True
            End If
        Next
        ' An existing window is reused only while it is not disposed; closing one only hides it.
        ' A contact with no window gets a new entry at msg_s_count, and the count is advanced.
        If flag = True Then
            If data.msg_s(counter2).msg_wnd.IsDisposed = False Then
                data.msg_s(counter2).msg_wnd.Show()
                data.msg_s(counter2).msg_wnd.Focus()
            End If
        Else
            data.msg_s(data.msg_s_count).launchMSG(nick_A(1), fake_BList(selectIndex))
            data.msg_s(data.msg_s_count).msg_wnd.Show()
            data.msg_s(data.msg_s_count).UIC = fake_BList(selectIndex)
            data.msg_s_count += 1
        End If
    End Sub

    Private Sub btnChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChat.Click
        ' Feeds a sample mode 106 message through processer as if it had been received.
        processer("106:1000111:1000111:TestMsg")
    End Sub

    Private Sub Main_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ShutdownClient(data.objptr, GetSocket(data.objptr))
        If t1.IsAlive Then
            ' The receive loop has no other exit. Join waits until the thread has stopped.
            t1.Abort() 'put the thread to end
            t1.Join()
        End If
    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click

    End Sub
#End Region

End Class
