''' <summary>The jobs that run through the WSC stand-in and the server stand-in.</summary>
Public Class NetworkTests

    <Fact>
    Public Sub SignOnShowsTheUicAndAWrongPasswordStaysOffline()
        Using s As New Session
            s.StartServer()
            s.WriteIni("User1", "wrong")
            ' Main reads the wrong password at Load and is refused; SignOn then writes pass1 and
            ' opens a second Main, and this one must stay -OFFLINE-.
            Dim refused = s.Open()
            s.SignOn()
            Assert.True(s.Saw("signed on User1 as 1000111"))
            Assert.Equal("-OFFLINE-", refused.lblUICNumber.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SendReachesTheContact()
        Using s As New Session
            s.StartServer()
            Dim m = s.SignOn()
            ' Peer signs User3 on and waits for its 4:1000133 reply before User1 sends.
            Using user3 As New Peer(s.Port, "User3", "pass3", "1000133")
                ' Row 2 of the buddy list is User3, whose window becomes msg_s(0).
                Session.DoubleClick(m, 2)
                Dim w = data.msg_s(0).msg_wnd
                w.rtbSend.Text = "hi: there"
                w.btnSend.PerformClick()
                ' Frame fields are 106, sender UIC, receiver UIC and text; the text's own colon
                ' must arrive intact.
                Assert.Equal("106:1000111:1000133:hi: there", user3.Receive())
                Assert.EndsWith("User1 >>  hi: there", w.rtbHistory.Text)
            End Using
        End Using
    End Sub

    ''' <summary>The window is the sender's, named from the buddy-list row of its UIC.</summary>
    <Fact>
    Public Sub ReceiveOpensTheSendersWindowAndHiddenItShowsAgain()
        Using s As New Session
            s.StartServer()
            s.SignOn()
            Using user3 As New Peer(s.Port, "User3", "pass3", "1000133")
                user3.Send("106:1000133:1000111:hello")
                ' Frames arrive on the receiver thread, so messages are pumped until the window
                ' exists.
                Assert.True(Session.Pump(Function() data.msg_s_count = 1))
                Dim w = data.msg_s(0).msg_wnd
                Assert.Equal({"User3", "1000133"}, {w.lblNickName.Text, w.lblUIC.Text})
                Assert.EndsWith("User3 <<  hello", w.rtbHistory.Text)
                w.btnHide.PerformClick()
                Assert.False(w.Visible)
                ' Another frame from that UIC, with colons in its text, must reuse the hidden
                ' window and show it.
                user3.Send("106:1000133:1000111:again at 10:30")
                Assert.True(Session.Pump(Function() w.Visible))
                Assert.EndsWith("User3 <<  hello" & vbCrLf & "User3 <<  again at 10:30", w.rtbHistory.Text)
                Assert.Equal(1, data.msg_s_count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClosingMainEndsTheReceiverAndTheConnection()
        Using s As New Session
            s.StartServer()
            Dim m = s.SignOn()
            Dim receiver = CType(GetType(Main).GetField("t1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m), Threading.Thread)
            m.Close()
            ' Close must end the receiver thread before returning, while the server's gone line
            ' arrives later and is pumped for.
            Assert.False(receiver.IsAlive)
            Assert.True(Session.Pump(Function() s.Saw("gone 1000111")))
        End Using
    End Sub
End Class
