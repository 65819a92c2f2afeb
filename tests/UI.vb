' The forms are shared, as in the program: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' steps on the one thread that owns every form, as the program's own thread would,
''' and answers the modal boxes that the steps raise.
''' </summary>
Friend Module UI

    Private ReadOnly work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly formsThread As System.Threading.Thread = StartThread()

    Private Function StartThread() As System.Threading.Thread
        Dim thread As New System.Threading.Thread(
            Sub()
                For Each steps As Action In work.GetConsumingEnumerable()
                    steps()
                Next
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(System.Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>
    ''' Runs steps and answers each modal box in turn: a message box with the next DialogResult
    ''' given (OK when none is left), a file dialog with the next path given. Gives back
    ''' "caption: text" of each message box.
    ''' </summary>
    Public Function Run(ByVal steps As Action, ByVal ParamArray answers() As Object) As List(Of String)
        Dim boxes As New List(Of String)
        Dim failure As Exception = Nothing
        Dim pending As New Queue(Of Object)(answers)
        Using finished As New System.Threading.ManualResetEventSlim()
            work.Add(
                Sub()
                    Dim answerer As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler answerer.Tick, Sub() Answer(pending, boxes)
                    answerer.Start()
                    Try
                        steps()
                    Catch e As Exception
                        failure = e
                    Finally
                        answerer.Dispose()
                        finished.Set()
                    End Try
                End Sub)
            finished.Wait()
        End Using
        If failure IsNot Nothing Then System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Return boxes
    End Function

    Private Sub Answer(ByVal pending As Queue(Of Object), ByVal boxes As List(Of String))
        ' The topmost box alone: a file dialog's overwrite prompt shows over the dialog
        For Each box As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.Modal).Reverse().Take(1).ToList()
            Dim answer As Object = If(pending.Count > 0, pending.Dequeue(), System.Windows.Forms.DialogResult.OK)
            If TypeOf answer Is String Then
                ' Mono's file dialog: its file name box and its Open or Save button, clicked after this
                ' tick so that the timer can answer a prompt that the click shows
                box.Controls.OfType(Of System.Windows.Forms.ComboBox)().First(Function(c) c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(System.Windows.Forms.ComboBox)).Text = CStr(answer)
                box.BeginInvoke(New Action(AddressOf box.Controls.OfType(Of System.Windows.Forms.Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick))
            Else
                Dim text As Object = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(box)
                boxes.Add(box.Text & ": " & CStr(text))
                box.DialogResult = CType(answer, System.Windows.Forms.DialogResult)
            End If
        Next
    End Sub

    ' The login form as the program starts it. A first start's "First Time Login" is answered here.
    Public Function LoginForm() As frmLogin
        Dim login As frmLogin = Nothing
        Run(Sub() login = frmLogin.DefInstance)
        Return login
    End Function

    ' The main window as a login leaves it, with an empty, unnamed list.
    Public Function MainWindow() As frmRAMain
        Dim main As frmRAMain = Nothing
        LoginForm()
        Run(Sub()
                main = frmRAMain.DefInstance
                main.Show()
                main.openFlag = False
                main.mnuFileNew.PerformClick()
            End Sub)
        Return main
    End Function

    Public Sub AddScrolling(ByVal main As frmRAMain, ByVal text As String)
        main.optMessage(0).Checked = True
        main.txtScroll.Text = text
        main.cmdAdd.PerformClick()
    End Sub

    Public Sub AddRolling(ByVal main As frmRAMain, ByVal ParamArray lines() As String)
        main.optMessage(1).Checked = True
        For i As Short = 0 To CShort(lines.Length - 1)
            main.txtRoll(i).Text = lines(i)
        Next
        main.cmdAdd.PerformClick()
    End Sub

    Public Function Items(ByVal main As frmRAMain) As String()
        Return main.lstMessages.Items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function

    ' A file of the program's folder (VB6.GetPath).
    Public Function ProgramFile(ByVal ParamArray parts() As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.Combine(parts))
    End Function

    ' Calls a private member of one of the program's forms.
    Public Function CallPrivate(ByVal form As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return form.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, args)
    End Function

End Module
