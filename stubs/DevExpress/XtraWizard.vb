' Stand-in for the DevExpress wizard: a control that shows one page at a time with a header and
' Back / Next / Cancel buttons. Next raises NextClick, then (unless a handler set e.Handled) the
' page's PageCommit, then moves on unless the commit chose another page. Back raises PrevClick,
' then (unless handled) goes back one page from the page now shown. On the last page Next reads
' Finish; Finish and Cancel close the form.
Namespace XtraWizard

    Public Class BaseWizardPage
        Inherits Panel

        Public Event PageCommit As EventHandler

        Friend Sub RaisePageCommit()
            RaiseEvent PageCommit(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class WizardPage
        Inherits BaseWizardPage

        Public Property DescriptionText As String = String.Empty
    End Class

    Public Class WelcomeWizardPage
        Inherits BaseWizardPage

        Private ReadOnly m_Introduction As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(20)}

        Public Sub New()
            Controls.Add(m_Introduction)
        End Sub

        Public Property IntroductionText As String
            Get
                Return m_Introduction.Text
            End Get
            Set(ByVal value As String)
                m_Introduction.Text = value
            End Set
        End Property

        ''' <summary>
        ''' ProceedText is only kept and never shown, whereas the DevExpress welcome page shows it
        ''' below the introduction.
        ''' </summary>
        Public Property ProceedText As String = String.Empty
    End Class

    Public Class CompletionWizardPage
        Inherits BaseWizardPage

        Public Sub New()
            ' This page always shows this fixed sentence, whereas the DevExpress completion page
            ' shows text that can be set.
            Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(20), .Text = "The wizard is complete. Click Finish to close it."})
        End Sub
    End Class

    Public Class WizardCommandButtonClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As BaseWizardPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As BaseWizardPage
        Public Property Handled As Boolean
    End Class

    Public Class WizardPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As BaseWizardPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As BaseWizardPage
    End Class

    Public Delegate Sub WizardCommandButtonClickEventHandler(ByVal sender As Object, ByVal e As WizardCommandButtonClickEventArgs)
    Public Delegate Sub WizardPageChangedEventHandler(ByVal sender As Object, ByVal e As WizardPageChangedEventArgs)

    Public Class WizardPageCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseWizardPage)

        Public Sub AddRange(ByVal pages As BaseWizardPage())
            For Each page As BaseWizardPage In pages
                Add(page)
            Next
        End Sub
    End Class

    Public Class WizardControl
        Inherits Control
        Implements ISupportInitialize

        Public Event NextClick As WizardCommandButtonClickEventHandler
        Public Event PrevClick As WizardCommandButtonClickEventHandler
        Public Event SelectedPageChanged As WizardPageChangedEventHandler

        Private ReadOnly m_Header As New Label With {.Dock = DockStyle.Top, .Height = 48, .Padding = New Padding(12, 6, 12, 6), .BackColor = Color.White}
        Private ReadOnly m_ButtonBar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        Private ReadOnly m_cmdBack As New Button With {.Text = "< &Back"}
        Private ReadOnly m_cmdNext As New Button With {.Text = "&Next >"}
        Private ReadOnly m_cmdCancel As New Button With {.Text = "Cancel"}
        Private m_SelectedPage As BaseWizardPage

        Public Sub New()
            Dock = DockStyle.Fill
            m_ButtonBar.Controls.AddRange(New Control() {m_cmdCancel, m_cmdNext, m_cmdBack})
            Controls.Add(m_Header)
            Controls.Add(m_ButtonBar)
            AddHandler m_cmdNext.Click, Sub(sender, e) OnNext()
            AddHandler m_cmdBack.Click, Sub(sender, e) OnBack()
            AddHandler m_cmdCancel.Click, Sub(sender, e) FindForm().Close()
        End Sub

        Public ReadOnly Property Pages As New WizardPageCollection
        ''' <summary>
        ''' ImageLayout is only kept and no page image is drawn, whereas the DevExpress wizard lays
        ''' out its page images by it.
        ''' </summary>
        Public Property ImageLayout As ImageLayout

        Public Property SelectedPage As BaseWizardPage
            Get
                Return m_SelectedPage
            End Get
            Set(ByVal value As BaseWizardPage)
                If value Is m_SelectedPage OrElse Not Pages.Contains(value) Then Return
                ShowPage(value)
                RaiseEvent SelectedPageChanged(Me, New WizardPageChangedEventArgs(value))
            End Set
        End Property

        Public Sub SetNextPage()
            Dim index As Integer = Pages.IndexOf(m_SelectedPage)
            If index < Pages.Count - 1 Then SelectedPage = Pages(index + 1)
        End Sub

        Public Sub SetPreviousPage()
            Dim index As Integer = Pages.IndexOf(m_SelectedPage)
            If index > 0 Then SelectedPage = Pages(index - 1)
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is BaseWizardPage Then
                ' The page fills what the header and the buttons leave; only the selected page shows.
                e.Control.Dock = DockStyle.Fill
                e.Control.Visible = e.Control Is m_SelectedPage
                e.Control.BringToFront()
            End If
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If m_SelectedPage Is Nothing AndAlso Pages.Count > 0 Then ShowPage(Pages(0))
        End Sub

        Private Sub ShowPage(ByVal page As BaseWizardPage)
            m_SelectedPage = page
            For Each other As BaseWizardPage In Pages
                other.Visible = other Is page
            Next
            Dim description As String = If(TypeOf page Is WizardPage, CType(page, WizardPage).DescriptionText, String.Empty)
            m_Header.Text = page.Text & If(description = String.Empty, String.Empty, vbCrLf & description)
            Dim index As Integer = Pages.IndexOf(page)
            m_cmdBack.Enabled = index > 0
            m_cmdNext.Text = If(index = Pages.Count - 1, "&Finish", "&Next >")
            m_cmdCancel.Visible = index < Pages.Count - 1
        End Sub

        Private Sub OnNext()
            Dim page As BaseWizardPage = m_SelectedPage
            If Pages.IndexOf(page) = Pages.Count - 1 Then
                FindForm().Close()
                Return
            End If
            Dim e As New WizardCommandButtonClickEventArgs(page)
            RaiseEvent NextClick(Me, e)
            If e.Handled Then Return
            page.RaisePageCommit()
            If m_SelectedPage Is page Then SetNextPage()
        End Sub

        Private Sub OnBack()
            Dim e As New WizardCommandButtonClickEventArgs(m_SelectedPage)
            RaiseEvent PrevClick(Me, e)
            If Not e.Handled Then SetPreviousPage()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
