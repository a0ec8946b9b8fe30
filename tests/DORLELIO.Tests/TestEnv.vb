Imports MySql.Data.MySqlClient

' The program as its start leaves it, for the tests: fresh seed data, a PMSC.ini of the test's own, message boxes
' answered and recorded, modal dialogs handed to the test.
Public Module TestEnv
    Public ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public Messages As New List(Of String)
    ' The program's default form instances (frmMain, frmWorkRep, ...), as its own code reaches them.
    Friend ReadOnly Property Forms As DORLELIO.My.MyProject.MyForms
        Get
            Return DORLELIO.My.MyProject.Forms
        End Get
    End Property
    Public Answers As New Queue(Of DialogResult)

    Public Class TestMessageBox
        Inherits clsMessageBox
        Public Overrides Function Show(ByVal p_text As String, ByVal p_caption As String, ByVal p_buttons As MessageBoxButtons, ByVal p_icon As MessageBoxIcon, Optional ByVal p_default As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
            Messages.Add(p_text)
            If Answers.Count > 0 Then Return Answers.Dequeue()
            Return If(p_buttons = MessageBoxButtons.YesNo OrElse p_buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
        End Function
    End Class

    ' Reloads the seed, writes PMSC.ini with the mode and user into a new folder and runs the program's start.
    Public Function Start(Optional ByVal mode As Integer = 0, Optional ByVal user As String = "admin", Optional ByVal pass As String = Nothing) As Boolean
        Run("bash", Path.Combine(Root, "002_DORLELIO", "db", "setup.sh"))
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dorlelio-test-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(dir)
        Dim ini As String = File.ReadAllText(Path.Combine(Root, "002_DORLELIO", "PMSC.ini"))
        ini = New Text.RegularExpressions.Regex("(?m)^MODE=0\r?$").Replace(ini, "MODE=" & mode, 1)
        ini = Text.RegularExpressions.Regex.Replace(ini, "(?m)^USER=admin\r?$", "USER=" & user)
        ini = Text.RegularExpressions.Regex.Replace(ini, "(?m)^PASS=admin\r?$", "PASS=" & If(pass, user))
        File.WriteAllText(Path.Combine(dir, "PMSC.ini"), ini)
        Messages.Clear() : Answers.Clear()
        ' A fresh main window and its state, as in a new process.
        Forms.frmMain = Nothing
        glbBrinkMode = 0 : glbTimerCnt = 0 : glbTabChangeAction = 0 : glbLTP_UP = 0
        gclsMessageBox = New TestMessageBox
        Return mdlSubMain.initApp(dir)
    End Function

    Public Sub Run(ByVal exe As String, ByVal args As String)
        Using p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Sub

    Public Function Scalar(ByVal sql As String, Optional ByVal db As String = "dorlelio_db") As Object
        Using cn As New MySqlConnection("Database=" & db & ";Data Source=127.0.0.1;User Id=dorlelio;Password=dorlelio")
            cn.Open()
            Using cmd As New MySqlCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Exec(ByVal sql As String, Optional ByVal db As String = "dorlelio_db")
        Using cn As New MySqlConnection("Database=" & db & ";Data Source=127.0.0.1;User Id=dorlelio;Password=dorlelio")
            cn.Open()
            Using cmd As New MySqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Hands each modal form that the code opens from now on to act (which fills it and closes it), in order.
    Public Sub OnDialogs(ByVal ParamArray acts() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(acts)
        Dim done As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal AndAlso f.Visible AndAlso Not done.Contains(f) AndAlso pending.Count > 0 Then
                                       done.Add(f)
                                       pending.Dequeue()(f)
                                   End If
                               Next
                               If pending.Count = 0 Then t.Stop() : t.Dispose()
                           End Sub
        t.Start()
    End Sub
End Module
