Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own forms in the test process: the program's folder (this output folder,
''' which holds resx\ and the stand-ins) is made the start path, modal dialogs are answered from a
''' timer as a user would answer them, and private members are reached by reflection.
''' </summary>
Friend Module Host

    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Sub New()
        ' Under the test host Application.StartupPath is the host's folder; Mono takes it from
        ' the first command-line argument, so that is pointed at the program in this folder.
        mono_runtime_set_main_args(1, New String() {Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OniToolsNET.exe")})
        ' An exception in a form's event would otherwise end the message loops of all later tests.
        AddHandler Application.ThreadException, Sub(sender, e) UIError = e.Exception
    End Sub

    Private UIError As Exception

    Public ReadOnly Property StartupPath As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>The Windows form of a host path, as the program's dialogs give paths.</summary>
    Public Function Win(ByVal hostPath As String) As String
        Return hostPath.Replace("/"c, "\"c)
    End Function

    Public Function Member(ByVal target As Object, ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim prop As PropertyInfo = target.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
        Return target.GetType().GetField(name, flags).GetValue(target)
    End Function

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, e.g. Raise(button, "OnClick").</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal onEvent As String)
        Try
            GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {EventArgs.Empty})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Public Function Ctl(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(Member(form, name), T)
    End Function

    ''' <summary>
    ''' Answers the modal dialogs that come up while it lives: each open dialog gets the next
    ''' file of Files (a double-click on it in the file list), a message box is read into Messages
    ''' and closed, the about box is closed by its X, and each export dialog gets ExportTo: a
    ''' folder to export into, or Nothing for Cancel.
    ''' </summary>
    Public Class DialogAnswers
        Implements IDisposable

        Public ReadOnly Files As New Queue(Of String)
        Public ReadOnly Messages As New List(Of String)
        Public ExportTo As String
        Public ExportName As String
        Public OpenPatterns As New List(Of String)
        Public AboutBoxes As Integer
        Private WithEvents Ticker As New Timer With {.Interval = 50}

        Public Sub New(ByVal ParamArray files As String())
            For Each f As String In files
                Me.Files.Enqueue(f)
            Next
            Ticker.Start()
        End Sub

        Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
            For Each form As Form In Application.OpenForms
                If Not form.Visible Then Continue For
                If TypeOf form Is OpenFileDlg AndAlso Files.Count > 0 Then
                    Dim file As String = Files.Dequeue()
                    Dim list As Microsoft.VisualBasic.Compatibility.VB6.FileListBox = Ctl(Of Microsoft.VisualBasic.Compatibility.VB6.FileListBox)(form, "FileListBoxMain")
                    OpenPatterns.Add(list.Pattern)
                    list.Path = Win(Path.GetDirectoryName(file))
                    list.SelectedItem = Path.GetFileName(file)
                    Raise(list, "OnDoubleClick")
                    Exit For
                ElseIf TypeOf form Is ExportFileDlg Then
                    If ExportName IsNot Nothing Then Ctl(Of TextBox)(form, "TextBoxFileName").Text = ExportName
                    If ExportTo Is Nothing Then
                        Raise(Ctl(Of Label)(form, "ButtonCancel"), "OnClick")
                    Else
                        Ctl(Of Microsoft.VisualBasic.Compatibility.VB6.DirListBox)(form, "DirListBoxMain").Path = Win(ExportTo)
                        Raise(Ctl(Of Label)(form, "ButtonExport"), "OnClick")
                    End If
                    Exit For
                ElseIf TypeOf form Is AppAbout Then
                    AboutBoxes += 1
                    Raise(Ctl(Of Label)(form, "ButtonClose"), "OnClick")
                    Exit For
                ElseIf form.GetType().Name = "MessageBoxForm" Then
                    Messages.Add(CStr(form.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)))
                    form.Close()
                    Exit For
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Dispose()
            Dim failure As Exception = UIError
            UIError = Nothing
            If failure IsNot Nothing Then Throw failure
        End Sub
    End Class

    ''' <summary>Starts the program's main window on a level, as a user opens one at start.</summary>
    Public Function StartOn(ByVal level As String) As MainForm
        Dim form As New MainForm
        Using answers As New DialogAnswers(level)
            form.Show()
        End Using
        Return form
    End Function

    ''' <summary>Chooses a filter and a resource in the main window, as a user does.</summary>
    Public Sub SelectResource(ByVal form As MainForm, ByVal filter As String, ByVal name As String)
        Dim box As FlatComboBox.FlatComboBox = Ctl(Of FlatComboBox.FlatComboBox)(form, "ComboBoxFilter")
        If box.Text <> filter Then box.SelectedItem = filter
        If name IsNot Nothing Then Ctl(Of ListBox)(form, "ListBoxResources").SelectedItem = name
    End Sub

    ''' <summary>Chooses a resource and presses Preview, as a user does.</summary>
    Public Sub Preview(ByVal form As MainForm, ByVal filter As String, ByVal name As String)
        SelectResource(form, filter, name)
        Raise(Ctl(Of Label)(form, "ButtonPreview"), "OnClick")
    End Sub

    Public Function ListedNames(ByVal form As MainForm) As String()
        Dim list As ListBox = Ctl(Of ListBox)(form, "ListBoxResources")
        Dim names(list.Items.Count - 1) As String
        list.Items.CopyTo(names, 0)
        Return names
    End Function

    Public Function ErrorText(ByVal form As MainForm, ByVal button As String) As String
        Return CType(Member(form, "MyErrorProvider"), ErrorProvider).GetError(Ctl(Of Label)(form, button))
    End Function

End Module
