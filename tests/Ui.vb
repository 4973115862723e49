Imports System.Threading
Imports DevExpress.XtraEditors

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the library's dialogs as their user does. Run calls the entry point on the test's thread,
''' where it shows its dialog modally, and plays the script on a second thread: the script waits for
''' each window, then types, clicks and answers the message boxes through the dialog's own message
''' loop. Whatever the script leaves open is closed, so no test waits on a window.
''' </summary>
Friend Module Ui

    Private ReadOnly Patience As TimeSpan = TimeSpan.FromSeconds(40)

    Public Sub Run(ByVal entryPoint As Action, ByVal script As Action)
        Dim failure As Exception = Nothing
        Dim player As New Thread(Sub()
                                     Try
                                         script()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     For Each form As Form In OpenForms()
                                         form.BeginInvoke(New Action(AddressOf form.Dispose))
                                     Next
                                 End Sub)
        player.IsBackground = True
        player.Start()
        entryPoint()
        player.Join()
        If failure IsNot Nothing Then Throw New Exception("UI script: " & failure.Message, failure)
    End Sub

    Public Function OpenForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form)().Where(Function(form) form.Visible).ToList()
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

    Public Function OnUi(Of T)(ByVal control As Control, ByVal read As Func(Of T)) As T
        Return CType(control.Invoke(read), T)
    End Function

    Public Sub Type(ByVal control As Control, ByVal text As String)
        control.Invoke(New Action(Sub() control.Text = text))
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
