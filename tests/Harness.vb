Imports System.Collections.Concurrent
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs every test body on one thread, as the program runs on one: WinForms default instances
''' (FrmMain, FrmInvoice …) belong to the thread that made them. While a body runs, a timer
''' answers the modal dialogs it opens: message boxes (text kept in Messages) and the forms a
''' test names with OnDialog.
''' </summary>
Public Module Ui

    Public ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of String, Func(Of Form, Boolean)))
    Private UiThread As Thread
    Private Failure As Exception
    Public MessageAnswer As MsgBoxResult = MsgBoxResult.Yes

    ''' <summary>Runs the body on the UI thread and rethrows what it or an event handler threw.</summary>
    Public Sub Run(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim done As New ManualResetEventSlim
        Dim err As Exception = Nothing
        Work.Add(Sub()
                     Try
                         Messages.Clear() : Handlers.Clear() : Failure = Nothing : MessageAnswer = MsgBoxResult.Yes
                         body()
                         If Failure IsNot Nothing Then err = Failure
                     Catch ex As Exception
                         err = ex
                     Finally
                         ' What the body left is finalized now, while this thread waits (see test.runsettings).
                         GC.Collect()
                         GC.WaitForPendingFinalizers()
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI body did not finish; messages: " & String.Join(" | ", Messages))
        If err IsNot Nothing Then Throw New Exception(err.Message & " | messages: " & String.Join(" | ", Messages), err)
    End Sub

    Private Sub Loop_()
        AddHandler Application.ThreadException, Sub(s, e) If Failure Is Nothing Then Failure = e.Exception
        Dim t As New System.Windows.Forms.Timer With {.Interval = 60}
        AddHandler t.Tick, AddressOf Answer
        t.Start()
        For Each a In Work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>The next modal form whose type name is formName is passed to act (once).</summary>
    Public Sub OnDialog(ByVal formName As String, ByVal act As Action(Of Form))
        Handlers.Add(New KeyValuePair(Of String, Func(Of Form, Boolean))(formName, Function(f)
                                                                                      act(f)
                                                                                      Return True
                                                                                  End Function))
    End Sub

    ''' <summary>The next VB InputBox (a plain Form with a TextBox) is answered with text; Nothing cancels it.</summary>
    Public Sub OnInputBox(ByVal answer As String)
        OnDialog("Form", Sub(f)
                             If answer IsNot Nothing Then f.Controls.OfType(Of TextBox)().First().Text = answer
                             f.DialogResult = If(answer Is Nothing, DialogResult.Cancel, DialogResult.OK)
                         End Sub)
    End Sub

    ''' <summary>The next Open/Save file dialog gets fileName typed in and its Open/Save button pressed; Nothing cancels it.</summary>
    Public Sub OnFileDialog(ByVal fileName As String)
        OnDialog("DialogForm", Sub(f)
                                   For i = 1 To 3
                                       StopThumbnails(f)
                                       Pump()
                                   Next
                                   Dim buttons = f.Controls.OfType(Of Button)()
                                   If fileName Is Nothing Then buttons.First(Function(b) b.Text = "Cancel").PerformClick() : Exit Sub
                                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                   buttons.First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                               End Sub)
    End Sub

    ''' <summary>
    ''' Mono's file view makes the pictures' thumbnails on a thread that holds a lock while it calls
    ''' into this one, and closing the dialog waits for that lock: a dialog closed at once (as no
    ''' user does) hangs. The thumbnails are stopped first and their last call is let through.
    ''' </summary>
    Private Sub StopThumbnails(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If c.GetType().Name = "MWFFileView" Then
                Dim creator = c.GetType().GetField("thumbCreator", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c)
                If creator IsNot Nothing Then creator.GetType().GetField("stopped", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(creator, True)
            End If
            StopThumbnails(c)
        Next
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        ' Message boxes first; a form is acted on only in a tick with none open (not while its Load still runs).
        Dim boxes = open.Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
        For Each f In boxes
            Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            AnswerButton(f).PerformClick()
        Next
        If boxes.Count > 0 Then Exit Sub
        For Each f In open
            Dim h = Handlers.FirstOrDefault(Function(p) p.Key = f.GetType().Name)
            If h.Value IsNot Nothing Then
                Handlers.Remove(h)
                ' Posted, not run inside this tick, so the dialogs the handler opens get answered too.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        h.Value.Invoke(f)
                                                    Catch ex As Exception
                                                        If Failure Is Nothing Then Failure = ex
                                                    End Try
                                                End Sub))
            ElseIf f.GetType() Is GetType(Form) AndAlso f.Modal Then
                ' An InputBox nobody expected: keep its prompt and cancel it.
                Messages.Add(String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub

    ' Yes/No and OK/Cancel boxes get MessageAnswer (Yes or OK by default); a box without that button gets its first one.
    Private Function AnswerButton(ByVal box As Form) As Button
        Dim buttons = box.Controls.OfType(Of Button)().ToList()
        Dim wanted = {MessageAnswer.ToString(), If(MessageAnswer = MsgBoxResult.No, "Cancel", "OK")}
        Return If(buttons.FirstOrDefault(Function(b) wanted.Contains(b.Text.Replace("&", ""))), buttons.First())
    End Function

    ''' <summary>Lets queued window messages, timers and paints run for about ms milliseconds.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 100)
        Dim until = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    ''' <summary>A mouse click in a grid cell: the cell becomes current, then the grid's MouseUp.</summary>
    Public Sub ClickCell(ByVal form As Form, ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        grid.CurrentCell = grid(col, row)
        Dim r = grid.GetCellDisplayRectangle(col, row, False)
        Invoke(form, grid.Name & "_MouseUp", grid, New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0))
    End Sub

    ''' <summary>
    ''' A user's left click in the middle of a rectangle of a control, then the action after. A user clicks a
    ''' window that takes part in the program's messages, so the click is posted when the next message has
    ''' passed the program's message filters: Mono dispatches messages without the filters while it shows a
    ''' window, and in Application.DoEvents (so in Pump). The button's down and up, and then the action,
    ''' go through Mono's message queue.
    ''' </summary>
    Public Sub UserClick(ByVal target As Control, ByVal area As Drawing.Rectangle, ByVal after As MethodInvoker)
        Application.AddMessageFilter(New PostedClick With {.Target = target, .Area = area, .After = after})
    End Sub

    Private Class PostedClick
        Implements IMessageFilter
        Public Target As Control, Area As Drawing.Rectangle, After As MethodInvoker

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Application.RemoveMessageFilter(Me)
            Dim forms = GetType(Control).Assembly
            Dim post = forms.GetType("System.Windows.Forms.XplatUI").GetMethods(BindingFlags.NonPublic Or BindingFlags.Static).
                First(Function(x) x.Name = "PostMessage" AndAlso x.GetParameters().Length = 4)
            Dim at As New IntPtr((Area.Y + Area.Height \ 2) << 16 Or (Area.X + Area.Width \ 2))
            ' WM_LBUTTONDOWN with MK_LBUTTON, then WM_LBUTTONUP.
            For Each msg In {&H201, &H202}
                post.Invoke(Nothing, {Target.Handle, [Enum].ToObject(forms.GetType("System.Windows.Forms.Msg"), msg), New IntPtr(&H202 - msg), at})
            Next
            Target.BeginInvoke(After)
            Return False
        End Function
    End Class

    ''' <summary>Calls a form's Private event handler or method by name, as its control would.</summary>
    Public Function Invoke(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Dim m = target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).
            First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Try
            Return m.Invoke(If(m.IsStatic, Nothing, target), args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

End Module

''' <summary>Starts the program as its user does, from a fresh home folder, and logs in.</summary>
Public Module Program

    ''' <summary>The program's default instances, as its own code reaches them.</summary>
    Friend ReadOnly Property Forms As SeldeBex.My.MyProject.MyForms
        Get
            Return SeldeBex.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Main As SeldeBex.FrmMain
        Get
            Return Forms.FrmMain
        End Get
    End Property

    Public ReadOnly ExeFolder As String = Path.GetDirectoryName(GetType(SeldeBex.FrmMain).Assembly.Location)

    ''' <summary>
    ''' Closes every open screen and puts a fresh copy of the demo database and settings file, as
    ''' the program ships them, into the test home: the first start's copy, which here would read
    ''' from the test host's folder (StartTests runs the real first start in its own process).
    ''' </summary>
    Public Sub FreshHome()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' The program's global state starts afresh, as in a new process.
        GetType(SeldeBex.FrmMain).Assembly.GetType("SeldeBex.Settings").TypeInitializer.Invoke(Nothing, Nothing)
        Directory.CreateDirectory(Home)
        For Each f In Directory.GetFiles(Home)
            File.SetAttributes(f, FileAttributes.Normal)
            File.Delete(f)
        Next
        For Each f In {"SeldeBex Database.sid", "SI Settings.inf"}
            File.Copy(Path.Combine(ExeFolder, f), Path.Combine(Home, f))
        Next
    End Sub

    ''' <summary>Shows the main window (first run copies the demo database) and logs in at the login box.</summary>
    Public Sub Start(Optional ByVal user As String = "ADMIN", Optional ByVal password As String = "1234")
        OnDialog("FrmLogin", Sub(f)
                                 Dim login = DirectCast(f, SeldeBex.FrmLogin)
                                 login.TxtUsername.Text = user
                                 login.TxtPassword.Text = password
                                 login.BtnLogin.PerformClick()
                             End Sub)
        Main.Show()
        Pump()
    End Sub

    ''' <summary>FreshHome, then Start with the administrator.</summary>
    Public Sub StartFresh()
        FreshHome()
        Start()
    End Sub

End Module

''' <summary>
''' Reads and writes a database through the program's own OleDb (the Jet stand-in in SeldeBex.exe;
''' its types share their names with System.Data's, so they are reached late-bound here).
''' </summary>
Public Module Db

    Private ReadOnly ProgramAssembly As Reflection.Assembly = GetType(SeldeBex.FrmMain).Assembly

    Private Function Command(ByVal file As String, ByVal sql As String, ByVal values As Object()) As Object
        Dim con = Activator.CreateInstance(ProgramAssembly.GetType("System.Data.OleDb.OleDbConnection"), "Provider=Microsoft.Jet.OleDb.4.0;data source=" & If(file, SeldeBex.Settings.Database))
        Dim cmd = Activator.CreateInstance(ProgramAssembly.GetType("System.Data.OleDb.OleDbCommand"), sql, con)
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd
    End Function

    ''' <summary>Rows of a SELECT on file (Nothing: the database in use), values for its ? in order.</summary>
    Public Function Query(ByVal file As String, ByVal sql As String, ParamArray values As Object()) As DataTable
        Dim table As New DataTable
        Activator.CreateInstance(ProgramAssembly.GetType("System.Data.OleDb.OleDbDataAdapter"), Command(file, sql, values)).Fill(table)
        Return table
    End Function

    Public Sub Execute(ByVal file As String, ByVal sql As String, ParamArray values As Object())
        Dim cmd = Command(file, sql, values)
        cmd.Connection.Open()
        cmd.ExecuteNonQuery()
        cmd.Connection.Close()
    End Sub

    ''' <summary>On the database in use: the rows of a SELECT, or other SQL run (Nothing).</summary>
    Public Function Sql(ByVal text As String, ParamArray values As Object()) As DataTable
        If text.StartsWith("SELECT") Then Return Query(Nothing, text, values)
        Execute(Nothing, text, values)
        Return Nothing
    End Function

    ''' <summary>On the database in use: the first value of a SELECT (Nothing without rows), or other SQL run (Nothing).</summary>
    Public Function Value(ByVal text As String, ParamArray values As Object()) As Object
        Dim rows = Sql(text, values)?.Rows
        Return If(rows Is Nothing OrElse rows.Count = 0, Nothing, rows(0)(0))
    End Function

End Module

''' <summary>The programs and servers the jobs talk to, started on this machine for a test.</summary>
Public Module Peers

    ''' <summary>A one-message SMTP listener on a free local port; the task gives the message as sent.</summary>
    Public Function SmtpOnce(ByRef port As Integer) As Tasks.Task(Of String)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        Return Tasks.Task.Run(Function()
                                  Dim data As New Text.StringBuilder, inData = False
                                  Using client = listener.AcceptTcpClient(), stream = client.GetStream(), r As New StreamReader(stream), w As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                                      w.WriteLine("220 test")
                                      Do
                                          Dim line = r.ReadLine()
                                          If line Is Nothing Then Exit Do
                                          If inData Then
                                              If line = "." Then inData = False : w.WriteLine("250 ok") Else data.AppendLine(line)
                                          ElseIf line.StartsWith("DATA") Then
                                              inData = True : w.WriteLine("354 go")
                                          ElseIf line.StartsWith("QUIT") Then
                                              w.WriteLine("221 bye") : Exit Do
                                          Else
                                              w.WriteLine("250 ok")
                                          End If
                                      Loop
                                  End Using
                                  listener.Stop()
                                  Return data.ToString()
                              End Function)
    End Function

    ''' <summary>The text of a PDF as pdftotext gives it (mode "-layout", or "-bbox" for word boxes).</summary>
    Public Function PdfText(ByVal pdf As String, Optional ByVal mode As String = "-layout") As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", mode & " """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    ''' <summary>
    ''' The stand-in postcode lookup server on a free port, named to the proxy by the appSettings key
    ''' it reads. Under Mono the proxy's base constructor switches to the web configuration system,
    ''' whose (cached) appSettings collection gets the key here. The caller kills the process.
    ''' </summary>
    Public Function StartPostcodeServer() As Process
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        Dim built = Path.GetDirectoryName(New Uri(GetType(SeldeBex.FrmMain).Assembly.CodeBase).LocalPath)
        Dim exe = Path.Combine(built, "..", "..", "..", "..", "SeldeBex", "src", "stubs", "PostcodeServer", "bin", "Debug", "net48", "PostcodeServer.exe")
        Dim server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Activator.CreateInstance(Type.GetType("WebServiceExample.PostcodeWebService.WebService, WebServiceExamplePostcodeWebServ"))
        Dim app = CType(Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a").GetProperty("AppSettings").GetValue(Nothing), Specialized.NameValueCollection)
        GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(app, False)
        app.Set("PostcodeWebServiceUrl", "http://127.0.0.1:" & port & "/WebService.asmx")
        Return server
    End Function

End Module
