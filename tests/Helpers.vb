' Drives the editor the way a user would: raises the controls' events, reads the form's private
' state, and answers the modal windows (message boxes, dialogs, file dialogs) that it opens.
Imports System.Reflection
Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>

Public Module UI
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New List(Of Form)
    ''' <summary>The text of every modal window seen since Answer was last called.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private WithEvents watcher As New System.Windows.Forms.Timer With {.Interval = 40}

    Public ReadOnly Yes As Action(Of Form) = Sub(w) w.DialogResult = DialogResult.Yes
    Public ReadOnly No As Action(Of Form) = Sub(w) w.DialogResult = DialogResult.No
    Public ReadOnly OK As Action(Of Form) = Sub(w) w.DialogResult = DialogResult.OK
    ''' <summary>Confirms a file dialog whose FileName the test has set.</summary>
    Public ReadOnly Accept As Action(Of Form) = Sub(w) w.AcceptButton.PerformClick()

    ''' <summary>Raises a control's event through its On... method, as the control itself does.</summary>
    Public Sub Fire(ByVal control As Object, ByVal eventName As String, Optional ByVal e As EventArgs = Nothing)
        control.GetType().GetMethod("On" & eventName, Flags).Invoke(control, New Object() {If(e, EventArgs.Empty)})
    End Sub

    Public Sub Key(ByVal box As Control, ByVal eventName As String, ByVal k As Keys)
        Fire(box, eventName, New KeyEventArgs(k))
    End Sub

    ''' <summary>Picks a combo entry as the drop-down list does, then closes the list.</summary>
    Public Sub Choose(ByVal combo As ComboBox, ByVal index As Integer)
        combo.SelectedIndex = index
        Fire(combo, "DropDownClosed")
    End Sub

    Public Function State(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType().GetField(name, Flags).GetValue(form)
    End Function

    Public Function Run(ByVal form As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Dim types = args.Select(Function(a) a.GetType()).ToArray()
        Return form.GetType().GetMethod(name, Flags, Nothing, types, Nothing).Invoke(form, args)
    End Function

    ''' <summary>Queues the answers for the next modal windows, in the order they will open.</summary>
    Public Sub Answer(ByVal ParamArray actions() As Action(Of Form))
        Shown.Clear()
        answers.Clear()
        For Each a In actions
            answers.Enqueue(a)
        Next
        watcher.Start()
    End Sub

    Public ReadOnly Property Unanswered As Integer
        Get
            Return answers.Count
        End Get
    End Property

    ''' <summary>Runs the message loop until the condition holds or the time is up.</summary>
    Public Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not done() And DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return done()
    End Function

    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        ' A file dialog's window is used again each time that dialog opens.
        handled.RemoveAll(Function(w) Not w.Visible)
        For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If w.Modal AndAlso w.Visible AndAlso Not handled.Contains(w) Then
                handled.Add(w)
                Dim text = w.GetType().GetField("msgbox_text", Flags)
                Shown.Add(If(text Is Nothing, w.Text, CStr(text.GetValue(w))))
                If answers.Count > 0 Then answers.Dequeue()(w) Else w.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module

''' <summary>
''' Each test gets a new editor window, built as the program builds it, with default settings and an
''' empty folder for its files.
''' </summary>
Public MustInherit Class EditorTest
    Protected f As PBEditor2.PBEditorMainForm
    Protected dir As String

    Friend ReadOnly Property Settings As PBEditor2.My.MySettings
        Get
            Return PBEditor2.My.MySettings.Default
        End Get
    End Property

    Protected ReadOnly Property Master As Object
        Get
            Return State(f, "BS_Master")
        End Get
    End Property

    Protected ReadOnly Property Device(ByVal i As Integer) As Object
        Get
            Return State(f, "BS_Device")(i)
        End Get
    End Property

    <SetUp>
    Public Sub NewEditor()
        Settings.Reset()
        Answer()
        dir = IO.Path.Combine(IO.Path.GetTempPath(), "pbtest-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        f = New PBEditor2.PBEditorMainForm()
        f.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub CloseEditor()
        f.Dispose()
        IO.Directory.Delete(dir, True)
    End Sub

    Protected Function Path(ByVal name As String) As String
        Return IO.Path.Combine(dir, name)
    End Function

    ''' <summary>A new editor window that starts with the given command line.</summary>
    Protected Sub Restart(ByVal ParamArray commandLine() As String)
        f.Dispose()
        Dim app = PBEditor2.My.MyProject.Application
        app.GetType().GetProperty("InternalCommandLine", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)(commandLine))
        f = New PBEditor2.PBEditorMainForm()
        f.Show()
        Application.DoEvents()
    End Sub
End Class
