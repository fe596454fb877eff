Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread and answers its dialogs as a user would: message
''' boxes with the next queued button word (else Yes or OK), file dialogs with the next queued
''' path, the game choice with OK.
''' </summary>
Public Module Driver
    Public ReadOnly Answers As New Queue(Of String)
    Public ReadOnly Messages As New List(Of String)
    Public OnForm As Func(Of Form, Boolean)
    Public Game As String

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private answerer As Windows.Forms.Timer
    Private ReadOnly answered As New HashSet(Of Form)
    Private ReadOnly buttonWords As String() = {"OK", "Cancel", "Yes", "No"}

    Public ReadOnly Property Main As Global.PGM.Form2
        Get
            Return Global.PGM.My.MyProject.Forms.Form2
        End Get
    End Property

    Public Sub OnUI(ByVal action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each a As Action In work.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub)
                uiThread.IsBackground = True
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             If answerer Is Nothing Then
                                 answerer = New Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler answerer.Tick, AddressOf Answer
                                 answerer.Start()
                             End If
                             action()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Copies the stand-in install to a new folder and starts the program on it.</summary>
    Public Sub StartProgram(Optional ByVal prepare As Action = Nothing)
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(root, "stubs", "game"))
            root = Path.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        Game = Path.Combine(Path.GetTempPath(), "pgm-" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(root, "stubs", "game"), Game)
        If prepare IsNot Nothing Then prepare()
        StartProgramOnSameInstall()
    End Sub

    ''' <summary>Starts the program again, as a new process would, on the install it last used.</summary>
    Public Sub StartProgramOnSameInstall()
        OnUI(Sub()
                 If Global.PGM.My.MyProject.Forms.m_Form2 IsNot Nothing Then Main.Dispose()
                 ' A new process starts with no game path.
                 Global.PGM.common.pesdir = Nothing
                 Answers.Clear()
                 Messages.Clear()
                 OnForm = Nothing
                 Answers.Enqueue(Game & "/pes6.exe")
                 Answers.Enqueue(Game & "/KONAMI-WIN32PES6OPT")
                 Main.Show()
                 Application.DoEvents()
             End Sub)
    End Sub

    Public ReadOnly Property Gdb As String
        Get
            Return Path.Combine(Game, "kitserver", "GDB")
        End Get
    End Property

    ''' <summary>Writes a file under the GDB folder, making its folders.</summary>
    Public Sub Put(ByVal relative As String, ByVal text As String)
        Dim full As String = Path.Combine(Gdb, relative)
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        File.WriteAllText(full, text)
    End Sub

    ''' <summary>The entry lines of a file under the GDB folder, without blanks and comments.</summary>
    Public Function Lines(ByVal relative As String) As String()
        Return File.ReadAllLines(Path.Combine(Gdb, relative)).Where(Function(l) l <> "" AndAlso Not l.StartsWith("#")).ToArray()
    End Function

    ''' <summary>Calls one of the program's private members, as its handler would.</summary>
    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, args.Select(Function(a) a.GetType()).ToArray(), Nothing)
        Try
            Return m.Invoke(target, args)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>An OnForm answer that works on the forms of one type and leaves the others.</summary>
    Public Function OnDialog(Of T As Form)(ByVal work As Action(Of T)) As Func(Of Form, Boolean)
        Return Function(f)
                   If TypeOf f IsNot T Then Return False
                   work(CType(f, T))
                   Return True
               End Function
    End Function

    ''' <summary>Raises a button's Click as a click does, whichever tab shows it.</summary>
    Public Sub Press(ByVal button As Button)
        CallPrivate(button, "OnClick", EventArgs.Empty)
    End Sub

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        Do Until t Is Nothing
            Dim f As FieldInfo = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Private Sub Click(ByVal container As Control, ByVal text As String)
        For Each b As Button In container.Controls.OfType(Of Button)()
            If b.Text = text Then b.PerformClick() : Return
        Next
    End Sub

    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        Dim f As Form = CType(sender, Form)
        If f.Visible Then Return
        answered.Remove(f)
        RemoveHandler f.VisibleChanged, AddressOf Hidden
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse answered.Contains(f) Then Continue For
            answered.Add(f)
            AddHandler f.VisibleChanged, AddressOf Hidden
            ' Answered from the message loop, not from this tick, so that a dialog the answer
            ' opens is answered by a later tick.
            Dim form As Form = f
            f.BeginInvoke(New Action(Sub() Respond(form)))
        Next
    End Sub

    Private Sub Respond(ByVal f As Form)
        Select Case f.GetType().Name
            Case "MessageBoxForm"
                Messages.Add(CStr(Field(f, "msgbox_text")))
                Dim texts As List(Of String) = f.Controls.OfType(Of Button)().Select(Function(b) b.Text).ToList()
                If Answers.Count > 0 AndAlso buttonWords.Contains(Answers.Peek()) Then
                    Click(f, Answers.Dequeue())
                Else
                    Click(f, If(texts.Contains("Yes"), "Yes", "OK"))
                End If
            Case "DialogForm"
                Dim dialog As Object = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Select(Function(x) x.GetValue(f)).OfType(Of CommonDialog)().First()
                Dim answer As String = Answers.Dequeue()
                If answer = "Cancel" Then
                    Click(f, "Cancel")
                ElseIf TypeOf dialog Is FolderBrowserDialog Then
                    GetType(FolderBrowserDialog).GetField("selectedPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(dialog, answer)
                    Click(f, "OK")
                Else
                    CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = answer
                    CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                End If
            Case "splashgame"
                CType(f, Global.PGM.splashgame).OK_Button.PerformClick()
            Case Else
                Dim box As TextBox = f.Controls.OfType(Of TextBox)().FirstOrDefault()
                If Not f.GetType().FullName.StartsWith("PGM.") AndAlso box IsNot Nothing Then
                    ' An InputBox: the next answer is the text typed.
                    Dim answer As String = Answers.Dequeue()
                    If answer = "Cancel" Then
                        Click(f, "Cancel")
                    Else
                        box.Text = answer
                        Click(f, "OK")
                    End If
                ElseIf OnForm Is Nothing OrElse Not OnForm(f) Then
                    answered.Remove(f)
                    RemoveHandler f.VisibleChanged, AddressOf Hidden
                End If
        End Select
    End Sub
End Module
