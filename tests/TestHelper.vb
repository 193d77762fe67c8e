Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the forms on one UI thread, resets the databases, and closes the message boxes and
''' dialogs that the code shows, recording the message boxes' text.
''' </summary>
Public Module TestHelper
    Private ReadOnly jobs As New BlockingCollection(Of Action)
    Private ui_thread As Thread
    Private WithEvents dialog_timer As System.Windows.Forms.Timer

    ''' <summary>The text of every message box shown since the last reset.</summary>
    Public Messages As New List(Of String)
    ''' <summary>How the next message boxes are answered.</summary>
    Public MessageAnswer As DialogResult = DialogResult.OK
    ''' <summary>What to do with a modal dialog when it opens, by its form type.</summary>
    Public DialogActions As New Dictionary(Of Type, Action(Of Form))

    Public ReadOnly Property RepoRoot As String
        Get
            Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until IO.File.Exists(IO.Path.Combine(folder, "db", "callerex.sql"))
                folder = IO.Path.GetDirectoryName(folder.TrimEnd(IO.Path.DirectorySeparatorChar))
            Loop
            Return folder
        End Get
    End Property

    ''' <summary>Runs action on the UI thread and waits for it; its exception is thrown here.</summary>
    Public Sub OnUi(ByVal action As Action)
        If ui_thread Is Nothing Then
            ui_thread = New Thread(AddressOf ui_loop)
            ui_thread.SetApartmentState(ApartmentState.STA)
            ui_thread.IsBackground = True
            ui_thread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim
        jobs.Add(Sub()
                     Try
                         action()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         finished.Set()
                     End Try
                 End Sub)
        If Not finished.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("the UI thread is stuck")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub ui_loop()
        dialog_timer = New System.Windows.Forms.Timer With {.Interval = 100}
        dialog_timer.Start()
        For Each job In jobs.GetConsumingEnumerable()
            job()
        Next
    End Sub

    Private Sub dialog_timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dialog_timer.Tick
        For Each open_form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not open_form.Visible Then Continue For
            If open_form.GetType().Name = "MessageBoxForm" Then
                Dim text_field As FieldInfo = open_form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(text_field.GetValue(open_form)))
                open_form.DialogResult = MessageAnswer
            ElseIf open_form.Modal AndAlso DialogActions.ContainsKey(open_form.GetType()) Then
                Dim handle As Action(Of Form) = DialogActions(open_form.GetType())
                DialogActions.Remove(open_form.GetType())
                handle(open_form)
            End If
        Next
    End Sub

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Finds a tool-strip item (a status label, a tool button or text box) by name.</summary>
    Public Function FindItem(Of T As ToolStripItem)(ByVal parent As Control, ByVal name As String) As T
        For Each strip In AllControls(parent).OfType(Of ToolStrip)()
            Dim found As ToolStripItem() = strip.Items.Find(name, True)
            If found.Length > 0 Then Return DirectCast(found(0), T)
        Next
        Throw New ArgumentException("no item " & name)
    End Function

    Private Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Clicks a grid's column header, as the user does to pick the search column.</summary>
    Public Sub ClickHeader(ByVal grid As DataGridView, ByVal header_text As String)
        Dim column As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = header_text)
        Dim args As New DataGridViewCellMouseEventArgs(column.Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {args})
    End Sub

    ''' <summary>In an open browser, selects the row whose cell in column holds value and picks it.</summary>
    Public Sub PickRow(ByVal browser As Form, ByVal column As Integer, ByVal value As String)
        Dim grid As DataGridView = Find(Of DataGridView)(browser, "dgvBrowser")
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = value)
        grid.CurrentCell = row.Cells(column)
        FindItem(Of ToolStripButton)(browser, "btnAmbil").PerformClick()
    End Sub

    ''' <summary>Answers the next status filter dialog with the option named, or closes it when "".</summary>
    Public Sub AnswerStatusFilter(ByVal option_name As String)
        DialogActions(GetType(filter_status_form)) =
            Sub(dialog)
                If option_name = "" Then
                    Click(dialog, "btnClose")
                Else
                    Find(Of RadioButton)(dialog, option_name).Checked = True
                    Click(dialog, "btnOke")
                End If
            End Sub
    End Sub

    ''' <summary>The newest report window's report as text lines: parameters, header, rows.</summary>
    Public Function ReportLines(ByVal main As main_form) As List(Of String)
        Dim viewer = main.MdiChildren.OfType(Of report_form).Last().CrystalReportViewer1
        Return DirectCast(viewer.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument).GetLines()
    End Function

    ''' <summary>Reads a form's Friend member (an error provider, say) by name.</summary>
    Public Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return DirectCast(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>Types value into a grid cell and ends the edit, as the user does.</summary>
    Public Sub EditCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer, ByVal value As Object)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.Rows(row).Cells(column).Value = value
        GetType(DataGridView).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    Public Sub Click(ByVal parent As Control, ByVal name As String)
        Find(Of Button)(parent, name).PerformClick()
    End Sub

    ''' <summary>Runs a command line and fails when it fails.</summary>
    Public Sub Shell(ByVal command As String)
        Dim info As New Diagnostics.ProcessStartInfo("bash", "-c """ & command & """") With {.UseShellExecute = False}
        Using process As Diagnostics.Process = Diagnostics.Process.Start(info)
            process.WaitForExit()
            If process.ExitCode <> 0 Then Throw New Exception("failed: " & command)
        End Using
    End Sub

    Public Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable, hasil As String = ""
        lib_data_remote.GetExecute(sql, hasil, table)
        Return table
    End Function

    Public Sub Sql(ByVal text As String)
        Shell("mysql callerex -e \""" & text & "\""")
    End Sub

    ''' <summary>Reloads the MariaDB script and a new settings file, then connects as Sub Main does.</summary>
    Public Sub ResetData()
        Shell("mysql < '" & IO.Path.Combine(RepoRoot, "db", "callerex.sql") & "'")
        var_path_config = IO.Path.Combine(IO.Path.GetTempPath(), "callerex-test.db")
        IO.File.Delete(var_path_config)
        Shell("sqlite3 '" & var_path_config & "' < '" & IO.Path.Combine(RepoRoot, "db", "callerex_config.sql") & "'")
        connect_database()
        Messages.Clear()
        DialogActions.Clear()
        MessageAnswer = DialogResult.OK
    End Sub

    ''' <summary>Signs in through the sign-in form; true when it accepted the pair.</summary>
    Public Function SignIn(ByVal nama As String, ByVal password As String) As Boolean
        Dim accepted As Boolean
        OnUi(Sub()
                 Using login As New main_login_form
                     login.Show()
                     Find(Of TextBox)(login, "txtNama").Text = nama
                     Find(Of TextBox)(login, "txtPassword").Text = password
                     Click(login, "btnLogin")
                     accepted = login.DialogResult = DialogResult.OK
                 End Using
             End Sub)
        Return accepted
    End Function

    ''' <summary>Signs the seeded user in and opens a new main window, as Sub Main does.</summary>
    Public Function OpenMain(Optional ByVal nama As String = "admin", Optional ByVal password As String = "admin") As main_form
        Dim main As main_form = Nothing
        Assert.True(SignIn(nama, password))
        OnUi(Sub()
                 For Each child In Application.OpenForms.Cast(Of Form).ToList()
                     child.Dispose()
                 Next
                 Global.Callerex.My.MyProject.Forms.main_form = Nothing
                 main = Global.Callerex.My.MyProject.Forms.main_form
                 main.Show()
             End Sub)
        Return main
    End Function

    ''' <summary>Clicks a main-window entry and returns the MDI child it opened.</summary>
    Public Function OpenEntry(Of T As Form)(ByVal main As main_form, ByVal entry As ToolStripMenuItem) As T
        Dim child As T = Nothing
        OnUi(Sub()
                 entry.PerformClick()
                 child = main.MdiChildren.OfType(Of T).Last()
             End Sub)
        Return child
    End Function
End Module
