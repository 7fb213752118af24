
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh database made from idGen.sql, the main window opened behind the
''' licence check, a logged-in user, and answers to the message boxes that a job shows.
''' </summary>
Module TestHelpers
    ''' <summary>
    ''' Texts of the message boxes answered by Answer, in the order they were shown.
    ''' </summary>
    Public Shown As New List(Of String)

    ''' <summary>
    ''' Points idGen at a new database made from its schema and logs in as the user, ADMIN by
    ''' default.
    ''' </summary>
    Public Sub NewDatabase(Optional ByVal UserID As String = "ADMIN")
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "idGenTest_" & Guid.NewGuid().ToString("N") & ".db")
        idGen.DatabaseLibrary.ConString = "Data Source=" & strFile
        Execute(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "idGen.sql")))
        idGen.ModuleLinkLibrary.G__CURRENT_UID = UserID
        Shown.Clear()
    End Sub

    Public Sub Execute(ByVal strSQL As String, ByVal ParamArray Values() As Object)
        Dim con As New SqliteConnection(idGen.DatabaseLibrary.ConString)
        con.Open()
        Dim cmd As New SqliteCommand(strSQL, con)
        For Each v In Values
            cmd.Parameters.Add(New SqliteParameter With {.Value = v})
        Next
        cmd.ExecuteNonQuery()
        con.Close()
    End Sub

    Public Function Scalar(ByVal strSQL As String, ByVal ParamArray Values() As Object) As Object
        Dim con As New SqliteConnection(idGen.DatabaseLibrary.ConString)
        con.Open()
        Dim cmd As New SqliteCommand(strSQL, con)
        For Each v In Values
            cmd.Parameters.Add(New SqliteParameter With {.Value = v})
        Next
        Scalar = cmd.ExecuteScalar()
        con.Close()
    End Function

    ''' <summary>
    ''' Shows the main window with its Load handler, the start and its licence check, taken off.
    ''' The MDI children load only once it is shown.
    ''' </summary>
    Public Function MainWindow() As idGen.MDIParent1
        ' Events left by the forms of an earlier test run first, so that they answer no message box here.
        For k = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(10) : Next
        Dim main As idGen.MDIParent1 = idGen.My.MyProject.Forms.MDIParent1
        If Not main.Visible Then
            GetType(Form).GetEvent("Load").RemoveEventHandler(main, [Delegate].CreateDelegate(GetType(EventHandler), main, "MDIParent1_Load"))
            main.Show()
        End If
        Return main
    End Function

    ''' <summary>
    ''' Runs the action while answering each message box shown with the given results in turn
    ''' (Yes for a confirmation, OK for a message once the list runs out).
    ''' </summary>
    Public Sub Answer(ByVal action As Action, ByVal ParamArray Results() As DialogResult)
        Dim queue As New Queue(Of DialogResult)(Results)
        WhileTicking(action, 50, Sub(tmr)
                                     For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                                         If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                             Shown.Add(MessageText(f))
                                             f.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                                         End If
                                     Next
                                 End Sub)
    End Sub

    ''' <summary>
    ''' Runs the action while a timer calls tick every interval (ms), handing it the timer, so that
    ''' the tick can answer the dialogs and message boxes that the action shows.
    ''' </summary>
    Public Sub WhileTicking(ByVal action As Action, ByVal Interval As Integer, ByVal tick As Action(Of Timer))
        Dim tmr As New Timer With {.Interval = Interval}
        AddHandler tmr.Tick, Sub() tick(tmr)
        tmr.Start()
        Try
            action()
        Finally
            tmr.Dispose()
        End Try
    End Sub

    Private Function MessageText(ByVal f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fld Is Nothing, f.Text, CStr(fld.GetValue(f)))
    End Function

    ''' <summary>
    ''' The form of that type opened last, as the program opened it.
    ''' </summary>
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Presses keys on the form through its KeyDown handler, answering the message boxes shown.
    ''' </summary>
    Public Sub Press(ByVal frm As Form, ByVal Key As Keys, ByVal ParamArray Results() As DialogResult)
        Answer(Sub() CallPrivate(frm, frm.Name & "_KeyDown", frm, New KeyEventArgs(Key)), Results)
    End Sub

    ''' <summary>
    ''' Runs an action that closes the MDI child. Under Mono a child closed outside a message loop is
    ''' still sent messages that throw ObjectDisposedException, and with no ThreadException handler the
    ''' test host then closes the main window, under the next test. So the child is hidden first,
    ''' and those messages run out here with that exception ignored.
    ''' </summary>
    Sub Closing(ByVal frm As Form, ByVal action As Action)
        Dim ignore As Threading.ThreadExceptionEventHandler = Sub(s, e)
                                                                  If Not TypeOf e.Exception Is ObjectDisposedException Then Throw e.Exception
                                                              End Sub
        AddHandler Application.ThreadException, ignore
        Try
            frm.Hide()
            action()
            MainWindow()
        Finally
            RemoveHandler Application.ThreadException, ignore
        End Try
    End Sub

    ''' <summary>
    ''' How many pixels of the area are red (R over 150, G and B under 100), or black when red is
    ''' False (R, G and B under 90).
    ''' </summary>
    Function Count(ByVal bmp As Bitmap, ByVal r As Rectangle, Optional ByVal red As Boolean = False) As Integer
        For x = r.Left To r.Right - 1
            For y = r.Top To r.Bottom - 1
                Dim c = bmp.GetPixel(x, y)
                If If(red, c.R > 150 And c.G < 100 And c.B < 100, c.R < 90 And c.G < 90 And c.B < 90) Then Count += 1
            Next
        Next
        Return Count
    End Function

    ''' <summary>
    ''' Lets the form's pending events run.
    ''' </summary>
    Public Sub Pump()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Calls a form's private method, as the control that the user works would.
    ''' </summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>
    ''' A small PNG of one colour.
    ''' </summary>
    Public Function MakeImage(ByVal strFile As String, ByVal colour As Color) As String
        Using bmp As New Bitmap(40, 50)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(colour)
            End Using
            bmp.Save(strFile, Imaging.ImageFormat.Png)
        End Using
        Return strFile
    End Function
End Module
