' Reads init.ini from the current working directory and copies the recognised "key: value"
' settings into the caller's ByRef variables. A variable keeps its value when its key is missing
' or its value is empty. The function returns False only when the file cannot be opened; otherwise
' it reads to the end and returns True.
Option Strict Off
Option Explicit On 
Imports System.IO
Module load_ini
    Public Function startUp(ByRef serverIP As String, ByRef serverPort As Integer, ByRef userName As String, ByRef UserPass As String, ByRef nickName As String) As Boolean
        Dim line() As String

        Dim sFilePath As String 'file path
        Dim fs As FileStream
        Dim sr As StreamReader
        Dim readLine As String
        Dim pos As Integer
        Try
            sFilePath = "init.ini"
            fs = New FileStream(sFilePath, FileMode.Open, FileAccess.Read)
            sr = New StreamReader(fs)
        Catch ex As Exception
            startUp = False
            Exit Function
        End Try
        Do While sr.Peek() >= 0
            readLine = sr.ReadLine()
            ' A line that contains # anywhere is skipped whole, not just from the # onward.
            pos = readLine.IndexOf("#"c)
            If pos = -1 Then
                readLine.ToLower()
                ' "serverPort: 5000" splits into "serverPort:" and "5000"; with two spaces, or with
                ' nothing after the key, the value is empty and ignored.
                line = readLine.Split(" ")
                ' A line with no space splits into a single element. Growing the array to two
                ' elements makes line(1) Nothing, which VB compares as equal to "", so the checks
                ' below can read it.
                If line.Length < 2 Then ReDim Preserve line(1)
                If line(0) = "serverIP:" Then
                    If line(1) = "" Then
                    Else : serverIP = line(1)
                    End If
                ElseIf line(0) = "serverPort:" Then
                    ' With Option Strict Off, the text is converted to Integer implicitly when it
                    ' is assigned.
                    If line(1) = "" Then
                    Else : serverPort = line(1)
                    End If
                ElseIf line(0) = "userName:" Then
                    If line(1) = "" Then
                    Else : userName = line(1)
                    End If
                ElseIf line(0) = "UserPass:" Then
                    If line(1) = "" Then
                    Else : UserPass = line(1)
                    End If
                ElseIf line(0) = "nickName:" Then
                    If line(1) = "" Then
                    Else : nickName = line(1)
                    End If
                End If
            End If
        Loop
        sr.Close()
        fs.Close()
        Return True
    End Function
End Module
