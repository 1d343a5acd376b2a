Imports System.Threading
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports POS_Restaurant

' The program keeps its state in shared fields and default form instances, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: StartingData>

''' <summary>
''' Before each test the database goes back to its starting data (stubs/SqlServer/start.sh reset),
''' so no test sees the rows, closed days or settings rows another test left.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class StartingData
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Public Overrides Sub Before(ByVal methodUnderTest As Reflection.MethodInfo)
        Dim root As String = GetType(StartingData).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyMetadataAttribute), False).Cast(Of Reflection.AssemblyMetadataAttribute)().First(Function(a) a.Key = "RepoRoot").Value
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", "stubs/SqlServer/start.sh reset") With {.WorkingDirectory = root, .UseShellExecute = False})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
        Ui.Reset()
        Ui.Run(AddressOf Pos.Restart)
    End Sub
End Class

''' <summary>
''' Runs test code on one long-lived UI thread, as the program's own forms run on one thread, and
''' answers the modal dialogs and message boxes the program opens while a test waits on them.
''' </summary>
Public Module Ui
    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread
    Private ReadOnly handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    ''' <summary>The texts of the message boxes shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>How to answer the next message boxes, in order; OK once it is empty.</summary>
    Public ReadOnly Replies As New Queue(Of DialogResult)

    ''' <summary>Runs work on the UI thread and waits for it; an exception in it fails the test.</summary>
    Public Sub Run(ByVal action As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(AddressOf Loop_)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim
        work.Add(Sub()
                     Try
                         action()
                         Application.DoEvents()
                     Catch ex As Exception
                         err = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI work did not finish")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Private Sub Loop_()
        POS_Restaurant.My.MyApplication.UseWindowsThai()
        Dim timer As New Windows.Forms.Timer With {.Interval = 150}
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
        For Each a As Action In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>
    ''' The next time a modal form of type T is shown, handle is called with it (to fill it in and
    ''' press its button). Handlers are used once, in the order they were added.
    ''' </summary>
    Public Sub OnDialog(Of T As Form)(ByVal handle As Action(Of T))
        SyncLock handlers
            handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handle(CType(f, T))))
        End SyncLock
    End Sub

    ''' <summary>Forgets answers and texts left over from an earlier test.</summary>
    Public Sub Reset()
        SyncLock handlers
            handlers.Clear()
        End SyncLock
        Messages.Clear()
        Replies.Clear()
    End Sub

    Private busy As Boolean
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If busy Then Return
        busy = True
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not f.Visible OrElse Not f.Modal Then Continue For
                Dim box = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                If box IsNot Nothing Then
                    Messages.Add(CStr(box.GetValue(f)))
                    f.DialogResult = If(Replies.Count > 0, Replies.Dequeue(), DialogResult.OK)
                    Continue For
                End If
                Dim handle As Action(Of Form) = Nothing
                SyncLock handlers
                    Dim i As Integer = handlers.FindIndex(Function(h) h.Key.IsInstanceOfType(f))
                    If i >= 0 Then
                        handle = handlers(i).Value
                        handlers.RemoveAt(i)
                    End If
                End SyncLock
                If handle IsNot Nothing Then handle(f)
            Next
        Finally
            busy = False
        End Try
    End Sub

    ''' <summary>Clicks a button or menu item by its field name, as a user would.</summary>
    Public Sub Click(ByVal form As Object, ByVal name As String)
        ' The designer's controls are Friend, which late binding does not reach.
        Dim c As Object = form.GetType().GetProperty(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form, Nothing)
        If TypeOf c Is ToolStripItem Then
            CType(c, ToolStripItem).PerformClick()
        Else
            CType(c, Button).PerformClick()
        End If
    End Sub
End Module

''' <summary>
''' Work done on a modal screen from its own message loop, where its message boxes and further
''' dialogs are answered too. A failure closes the screen; Check then fails the test.
''' </summary>
Public Module Modal
    Private failure As Exception

    Public Sub Later(ByVal f As Form, ByVal work As Action)
        f.BeginInvoke(Sub()
                          Try
                              work()
                          Catch ex As Exception
                              failure = ex
                              f.Close()
                          End Try
                      End Sub)
    End Sub

    ''' <summary>Works the next modal T, once it is up, with work.</summary>
    Public Sub OnModal(Of T As Form)(ByVal work As Action(Of T))
        Ui.OnDialog(Of T)(Sub(f) Later(f, Sub() work(f)))
    End Sub

    ''' <summary>Fails the test if work run by Later failed.</summary>
    Public Sub Check()
        Dim ex As Exception = failure
        failure = Nothing
        If ex IsNot Nothing Then Throw New Exception(ex.ToString(), ex)
    End Sub

    ''' <summary>Forgets a failure left from an earlier test.</summary>
    Friend Sub Forget()
        failure = Nothing
    End Sub

    ''' <summary>Calls a form's private handler, e.g. a grid's CellClick.</summary>
    Public Sub Handler(ByVal target As Object, ByVal name As String, ByVal e As EventArgs, Optional ByVal sender As Object = Nothing)
        target.GetType().GetMethod(name, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {If(sender, target), e})
    End Sub

    ''' <summary>The index of the grid row whose column holds value.</summary>
    Public Function RowOf(ByVal grid As DataGridView, ByVal column As String, ByVal value As String) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells(column).Value) = value).Index
    End Function

    ''' <summary>Answers the next Calculator with value; a wrong first try is refused by its own check first.</summary>
    Public Sub Keypad(ByVal value As String, Optional ByVal wrongFirst As String = Nothing)
        Ui.OnDialog(Of Calculator)(Sub(c) c.BeginInvoke(Sub()
                                                             If wrongFirst IsNot Nothing Then
                                                                 c.TextBox1.Text = wrongFirst
                                                                 Ui.Click(c, "Button3")
                                                             End If
                                                             c.TextBox1.Text = value
                                                             Ui.Click(c, "Button3")
                                                         End Sub))
    End Sub

    ''' <summary>Answers the next casheir_calculator with value.</summary>
    Public Sub Money(ByVal value As String)
        Ui.OnDialog(Of casheir_calculator)(Sub(c)
                                               c.TextBox1.Text = value
                                               Ui.Click(c, "Button3")
                                           End Sub)
    End Sub

    ''' <summary>Clicks the button of container whose text is text (the program's run-time buttons).</summary>
    Public Sub ClickText(ByVal container As Control, ByVal text As String)
        container.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    ''' <summary>A click on a grid cell, as the user makes it.</summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal col As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(col, row)})
    End Sub
End Module

''' <summary>
''' Puts the program in the state LogIn.LoginPG leaves after a good PIN on a 1366x768 screen (the
''' licence check before it stays in force, so tests start behind it), and reaches the database.
''' </summary>
Public Module Pos
    Public Const ManagerPin As String = "12345"
    Public Const EmployeePin As String = "11111"

    Private config As String
    Private ReadOnly settings As New Dictionary(Of Reflection.FieldInfo, Object)

    ''' <summary>
    ''' Back to a program just started (on the UI thread, before each test): no form open and fresh default
    ''' instances, the config file and ShareValue's fields as before the first test, Windows' th-TH, no printer output.
    ''' </summary>
    Public Sub Restart()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Dim forms As Object = POS_Restaurant.My.MyProject.Forms
        For Each fld As Reflection.FieldInfo In forms.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If GetType(Form).IsAssignableFrom(fld.FieldType) Then fld.SetValue(forms, Nothing)
        Next
        Dim file As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        If config Is Nothing Then config = IO.File.ReadAllText(file) Else IO.File.WriteAllText(file, config)
        Configuration.ConfigurationManager.RefreshSection("appSettings")
        For Each fld As Reflection.FieldInfo In GetType(ShareValue).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            If fld.IsLiteral OrElse fld.IsInitOnly Then Continue For
            If Not settings.ContainsKey(fld) Then settings(fld) = fld.GetValue(Nothing)
            Dim v As Object = settings(fld)
            fld.SetValue(Nothing, If(TypeOf v Is ArrayList, CType(v, ArrayList).Clone(), v))
        Next
        ' A closed LogIn stops the print monitors for good (the program ends then); the next login starts new ones.
        For Each t As Type In {GetType(MessageMonitorThread2), GetType(MessageMonitorThread3)}
            Dim self As Reflection.FieldInfo = t.GetField("m_Self", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            Dim m As Object = self.GetValue(Nothing)
            If m IsNot Nothing AndAlso Not CBool(t.GetProperty("IsRunning").GetValue(m, Nothing)) Then self.SetValue(Nothing, Nothing)
        Next
        POS_Restaurant.My.MyApplication.UseWindowsThai()
        Modal.Forget()
        Dim folder As String = If(Environment.GetEnvironmentVariable("POS_PRINTER_OUT"), "/tmp/pos-printers")
        If IO.Directory.Exists(folder) Then
            For Each f As String In IO.Directory.GetFiles(folder, "*.txt")
                IO.File.Delete(f)
            Next
        End If
    End Sub

    Public Sub LogInAs(ByVal pin As String)
        Dim acc As New Manage.ManageCon
        UserDetail.Clear()
        UserRole.Clear()
        PasswordLogin = pin
        Assert.True(acc.CheckAuthen(pin, UserDetail, UserRole))
        ' LoginPG's layout for a 1366x768 screen.
        MaxTable = TABLE_num : W = 108 : H = 78 : fontHeight_table = 27 : PerPageKT = 6
        Maxkitdisplay = 30 : H_Kt = 120 : W_Kt = 184 : B_hight = 60 : H_foodgrp = 65 : W_foodgrp = 115
        MaxFoodgroup = 4 : PerPageFoodgroup = GFood_Max_Button_row : fontHeight_group = 13
        W_foodlist = 130 : H_foodlist = 110 : MaxFoodlist = 20 : PerPageFoodlist = 5
        fontHeight_foodlist = 13 : fontHeight_foodlist2 = 10 : fontHeight_foodpic = 12
        MaxEmpbtn = Emp_Max_Button_page : PerPageEmp = Emp_Max_Button_row : W_Emp = 125 : H_Emp = 70
        fontHeight_orderlist1 = 12 : fontHeight_orderlist2 = 276 : H_foodSp = 65 : W_foodSp = 94
        MaxSP = 10 : PerPageSP = SPFood_Max_Button_row : H_Reason = 100 : W_Reason = 125
        fontHeight_reason = 12 : MaxReason = 15 : PerPageReason = 5 : W_tblsplit = 120 : H_tblsplit = 100
        W_SP = 127 : H_SP = 107
        ' The print monitors the settings ask for, started as LoginPG starts them.
        If Bill_Print = "Y" OrElse Easy_Receipt_Print = "Y" Then MessageMonitorThread2.GetInstance.Start()
        If Receipt_Print = "Y" Then MessageMonitorThread3.GetInstance.Start()
        Loginpass = (UserDetail(1) = "Level 1 - Employee")
        acc.create_all_folder()
        acc.define_setting()
        acc.checkprinter()
        GetType(LogIn).GetMethod("check_pos_date", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(POS_Restaurant.My.MyProject.Forms.LogIn, Nothing)
    End Sub

    ''' <summary>Runs SQL on a catalog of the SQL Server stand-in, values as @p0, @p1, ...</summary>
    Public Function Query(ByVal catalog As String, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=" & catalog & ";User ID=admin;Password=YOUR_PASSWORD;")
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            Call New SqlDataAdapter(cmd).Fill(dt)
            Return dt
        End Using
    End Function

    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim dt As DataTable = Query("pos_admin", sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    ''' <summary>Everything a printer stand-in has printed on printer so far.</summary>
    Public Function Printed(ByVal printer As String) As String
        Dim f As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("POS_PRINTER_OUT"), "/tmp/pos-printers"), printer & ".txt")
        Return If(IO.File.Exists(f), IO.File.ReadAllText(f), "")
    End Function

    ''' <summary>A key of the running program's config file, as UpdateAppSettings writes it.</summary>
    Public Function ConfigValue(ByVal key As String) As String
        Dim doc As New Xml.XmlDocument
        doc.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        Return doc.SelectSingleNode("//appSettings/add[@key='" & key & "']").Attributes("value").Value
    End Function
End Module
