Imports System.IO
Imports Mono.Data.Sqlite

' The tests drive the program's own forms on one thread, one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Harness

    ''' <summary>
    ''' A fresh data file beside the tests (Application.StartupPath, where GetConnection looks),
    ''' made from the program's schema script.
    ''' </summary>
    Public Sub FreshData()
        Dim dataFile As String = IO.Path.Combine(Application.StartupPath, "data.accdb")
        SqliteConnection.ClearAllPools()
        File.Delete(dataFile)
        Using conn As New SqliteConnection("Data Source=" & dataFile)
            conn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(IO.Path.Combine(Application.StartupPath, "data.sql")), conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs SQL on the data file and gives the first column of the first row.</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Using conn As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "data.accdb"))
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs action on the form of type T as soon as it is open, e.g. a dialog inside ShowDialog.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        WhenShown(Function(frm) TypeOf frm Is T, Sub(frm) action(DirectCast(frm, T)))
    End Sub

    Private Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 For Each frm As Form In Application.OpenForms
                                     If match(frm) AndAlso frm.Visible Then
                                         tmr.Stop()
                                         tmr.Dispose()
                                         action(frm)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Runs action, which shows an error box (ErrorLog.ShowError), closes the box and gives back
    ''' the procedure that Error.log names.
    ''' </summary>
    Public Function ExpectErrorNow(ByVal action As Action) As String
        Dim logFile As String = IO.Path.Combine(Application.StartupPath, ErrorLog.ErrorLogFile)
        File.Delete(logFile)
        WhenShown(Function(frm) frm.GetType().Name = "MessageBoxForm", Sub(frm) frm.Close())
        action()
        Return File.ReadAllLines(logFile).First(Function(line) line.StartsWith("Procedure: ")).Substring(11)
    End Function

    ''' <summary>Answers the next warning, giving back a holder of its text.</summary>
    Public Function ExpectWarning() As List(Of String)
        Dim seen As New List(Of String)
        WhenShown(Of frmWarning)(Sub(frm)
                                     seen.Add(frm.lblMessage.Text)
                                     frm.btnOK.PerformClick()
                                 End Sub)
        Return seen
    End Function

    ''' <summary>
    ''' Starts the program as its start does, on a fresh data file: the licence dialog, answered
    ''' with Demo, then the login, answered with the given user.
    ''' </summary>
    Public Function StartProgram(Optional ByVal user As String = "admin", Optional ByVal password As String = "admin") As frmMain
        WhenShown(Of frmRegistry)(Sub(frm) frm.btnDemo.PerformClick())
        WhenShown(Of frmLogin)(Sub(frm)
                                   frm.txtUserName.Text = user
                                   frm.txtPassword.Text = password
                                   frm.btnLogin.PerformClick()
                               End Sub)
        Dim main As New frmMain
        main.Show()
        Pump()
        Return main
    End Function

    ''' <summary>The open MDI child of type T in the main window.</summary>
    Public Function Child(Of T As Form)(ByVal main As frmMain) As T
        Return main.MdiChildren.OfType(Of T)().First()
    End Function

    ''' <summary>The texts of a list view's rows, one column.</summary>
    Public Function Column(ByVal lvw As ListView, ByVal index As Integer) As List(Of String)
        Return lvw.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(index).Text).ToList()
    End Function

    ''' <summary>Runs action, which shows a warning, and gives back the warning's text.</summary>
    Public Function ExpectWarningNow(ByVal action As Action) As List(Of String)
        Dim seen As List(Of String) = ExpectWarning()
        action()
        Return seen
    End Function

    ''' <summary>Picks a list row and activates it, as a double-click does.</summary>
    Public Sub Activate(ByVal lvw As ListView, ByVal index As Integer)
        lvw.Items(index).Selected = True
        lvw.Items(index).Focused = True
        GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lvw, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the forms handle what is waiting for them (loads, timers).</summary>
    Public Sub Pump(Optional ByVal milliseconds As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module
