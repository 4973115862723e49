Imports System.Threading
Imports DevExpress.XtraEditors

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the library's dialogs as their user does. Run calls the entry point on the test's thread,
''' where it shows its dialog modally, and plays the script on a second thread: the script waits for
''' each window, then types, clicks and answers the message boxes through the dialog's own message
''' loop. Whatever is still open when the script ends is closed, so no test waits on a window.
''' </summary>
Friend Module Ui

    Private ReadOnly Patience As TimeSpan = TimeSpan.FromSeconds(40)

    ''' <returns>The captions of the windows still open when the script ended, which Run closed.</returns>
    Public Function Run(ByVal entryPoint As Action, ByVal script As Action) As List(Of String)
        Dim failure As Exception = Nothing
        Dim leftOpen As New List(Of Form)
        Using finished As New ManualResetEvent(False)
            Dim player As New Thread(Sub()
                                         Try
                                             script()
                                         Catch ex As Exception
                                             failure = ex
                                         End Try
                                         Do Until finished.WaitOne(100)
                                             For Each form As Form In OpenForms().Except(leftOpen).ToList()
                                                 leftOpen.Add(form)
                                                 form.BeginInvoke(New Action(AddressOf form.Dispose))
                                             Next
                                         Loop
                                     End Sub)
            player.IsBackground = True
            player.Start()
            Try
                entryPoint()
            Finally
                finished.Set()
                player.Join()
            End Try
        End Using
        If failure IsNot Nothing Then Throw New Exception("UI script: " & failure.Message, failure)
        Return leftOpen.Select(Function(form) form.Text).ToList()
    End Function

    Public Function OpenForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Visible AndAlso Not form.IsDisposed).ToList()
        Catch ex As InvalidOperationException
            Return New List(Of Form)
        End Try
    End Function

    Public Function WaitUntil(Of T)(ByVal found As Func(Of T)) As T
        Dim deadline As Date = Date.Now + Patience
        Do
            Dim value As T = found()
            If value IsNot Nothing AndAlso Not value.Equals(False) Then Return value
            If Date.Now > deadline Then Throw New TimeoutException("Nothing came within " & Patience.TotalSeconds & " s")
            Thread.Sleep(100)
        Loop
    End Function

    Public Function WaitFor(Of T As Form)() As T
        Return WaitUntil(Function() OpenForms().OfType(Of T)().LastOrDefault())
    End Function

    Public Function IsMessageShown() As Boolean
        Return OpenForms().Any(Function(form) form.GetType() Is GetType(XtraForm))
    End Function

    ''' <summary>Waits for a message box (the stand-in's XtraMessageBox), presses the given answer and returns the box's text.</summary>
    Public Function Answer(ByVal response As DialogResult) As String
        Dim box As Form = WaitUntil(Function() OpenForms().LastOrDefault(Function(form) form.GetType() Is GetType(XtraForm)))
        Dim text As String = OnUi(box, Function() box.Controls.OfType(Of Label)().First().Text)
        Click(OnUi(box, Function() Descendants(box).OfType(Of Button)().First(Function(button) button.DialogResult = response)))
        WaitUntil(Function() box.IsDisposed OrElse Not box.Visible)
        Return text
    End Function

    Public Function Message() As String
        Return Answer(DialogResult.OK)
    End Function

    ''' <summary>Answers a prompt (VB's InputBox): types the text and presses OK.</summary>
    Public Sub Prompt(ByVal text As String)
        Dim box As Form = WaitUntil(Function() OpenForms().LastOrDefault(Function(form) form.GetType() Is GetType(Form) AndAlso form.Controls.OfType(Of TextBox)().Any()))
        Type(OnUi(box, Function() box.Controls.OfType(Of TextBox)().First()), text)
        Click(OnUi(box, Function() CType(box.AcceptButton, Button)))
    End Sub

    ''' <summary>Answers Mono's save dialog, which the code opens with the machine's name as file name.</summary>
    Public Sub SaveAs(ByVal fileName As String)
        Dim dialog As Form = WaitUntil(Function() OpenForms().LastOrDefault(Function(form) form.GetType().Name = "DialogForm"))
        Type(OnUi(dialog, Function() Descendants(dialog).OfType(Of ComboBox)().First(Function(box) box.Text = Environment.MachineName)), fileName)
        Click(OnUi(dialog, Function() CType(dialog.AcceptButton, Button)))
    End Sub

    Public Function OnUi(Of T)(ByVal control As Control, ByVal read As Func(Of T)) As T
        Return CType(control.Invoke(read), T)
    End Function

    Public Sub OnUi(ByVal control As Control, ByVal change As Action)
        control.Invoke(change)
    End Sub

    Public Sub Type(ByVal control As Control, ByVal text As String)
        OnUi(control, Sub() control.Text = text)
    End Sub

    ''' <summary>Clicks without waiting, so that a modal window the click opens does not hold up the script.</summary>
    Public Sub Click(ByVal button As Button)
        button.BeginInvoke(New Action(AddressOf button.PerformClick))
    End Sub

    ''' <summary>A button of the form by its caption, such as the wizard's "&amp;Next &gt;".</summary>
    Public Function ButtonOf(ByVal form As Form, ByVal caption As String) As Button
        Return OnUi(form, Function() Descendants(form).OfType(Of Button)().First(Function(button) button.Text = caption))
    End Function

    Public Function Descendants(ByVal root As Control) As IEnumerable(Of Control)
        Return root.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(Descendants(child)))
    End Function

End Module
