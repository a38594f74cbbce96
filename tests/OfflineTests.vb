''' <summary>The jobs that need no server: settings, formatter, processer and the buddy list.</summary>
Public Class OfflineTests

    <Fact>
    Public Sub StartUpReadsEachKeySkipsHashLinesAndKeepsEmptyValues()
        Using s As New Session
            ' Empty values, as in serverIP: or a spaces-only UserPass, leave the variable
            ' unchanged, and the line holding # is skipped, so nick stays Al.
            File.WriteAllLines("init.ini", {"serverIP: 10.1.2.3", "serverIP:", "serverPort: 4321", "userName: alice",
                                            "UserPass:  ", "nickName: Al", "nickName: Hidden #"})
            Dim server As String = Nothing, port As Integer, user As String = Nothing
            Dim pass = "old", nick As String = Nothing
            ' startUp fills its ByRef arguments from init.ini in the working directory, parsing
            ' the port to 4321.
            Assert.True(load_ini.startUp(server, port, user, pass, nick))
            Assert.Equal({"10.1.2.3", "4321", "alice", "old", "Al"}, {server, port.ToString, user, pass, nick})
        End Using
    End Sub

    <Fact>
    Public Sub StartUpWithoutInitIniReturnsFalse()
        Using s As New Session
            ' The Session's fresh directory has no init.ini, so startUp must return False and
            ' leave server as given.
            Dim server = "kept", port = 7, user = "", pass = "", nick = ""
            Assert.False(load_ini.startUp(server, port, user, pass, nick))
            Assert.Equal("kept", server)
        End Using
    End Sub

    <Fact>
    Public Sub FormatterBuildsEachModeAsItsCommentGives()
        ' formatter takes user, password and UIC from shared data fields, set here directly.
        data.c_userName = "a"
        data.c_password = "b"
        data.c_UIC = "1000111"
        Dim m As New Main
        Assert.Equal("4:a:b", m.formatter(4, "ignored"))
        Assert.Equal("5:1000111:hi", m.formatter(5, "hi"))
        ' Mode 8 yields an empty string; an unlisted mode such as 3 yields -1.
        Assert.Equal("", m.formatter(8, "hi"))
        Assert.Equal("-1", m.formatter(3, "hi"))
    End Sub

    <Fact>
    Public Sub ProcesserSetsTheUicAndIgnoresWhatItChecks()
        Dim m As New Main
        data.c_UIC = "unset"
        ' Only a reply starting 4 with a UIC field is taken: x:1000111 has the wrong code and a
        ' bare 4 has no UIC, so neither changes anything.
        m.processer("x:1000111")
        m.processer("4")
        Assert.Equal("unset", data.c_UIC)
        Assert.Equal("-OFFLINE-", m.lblUICNumber.Text)
        m.processer("4:1000111")
        Assert.Equal("1000111", data.c_UIC)
        Assert.Equal("1000111", m.lblUICNumber.Text)
    End Sub

    ''' <summary>With no init.ini and no server the program still opens, offline.</summary>
    <Fact>
    Public Sub DoubleClickingARowOpensThatContactsWindowOnce()
        Using s As New Session
            Dim m = s.Open()
            Assert.Equal("-OFFLINE-", m.lblUICNumber.Text)
            Session.DoubleClick(m, 2)
            Dim w = data.msg_s(0).msg_wnd
            Assert.Equal({"User3", "1000133"}, {w.lblNickName.Text, w.lblUIC.Text})
            ' Windows are found again by UIC, so a second double-click shows the hidden one rather
            ' than adding another.
            w.Hide()
            Session.DoubleClick(m, 2)
            Assert.Equal(1, data.msg_s_count)
            Assert.True(w.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ChatButtonOpensUser1sWindowWithTheSample()
        Using s As New Session
            Dim m = s.Open()
            m.btnChat.PerformClick()
            Dim w = data.msg_s(0).msg_wnd
            Assert.Equal({"User1", "1000111"}, {w.lblNickName.Text, w.lblUIC.Text})
            Assert.EndsWith("User1 <<  TestMsg", w.rtbHistory.Text)
        End Using
    End Sub
End Class
