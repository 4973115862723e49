' Stand-in for the DevExpress message box: a small modal form with the text, the caption and a
' button for each answer; Show returns the answer whose button the user pressed.
Imports DevExpress.LookAndFeel

Namespace XtraEditors

    Public NotInheritable Class XtraMessageBox

        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal lookAndFeel As UserLookAndFeel, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            ' The lookAndFeel and the icon go unused, and any MessageBoxButtons value but YesNo
            ' gets a lone OK button, whereas the DevExpress box shows the icon and the buttons
            ' asked for.
            Dim answers As DialogResult() = If(buttons = MessageBoxButtons.YesNo, {DialogResult.Yes, DialogResult.No}, {DialogResult.OK})
            Using box As New XtraForm
                box.Text = caption
                box.FormBorderStyle = FormBorderStyle.FixedDialog
                box.StartPosition = FormStartPosition.CenterScreen
                box.MinimizeBox = False
                box.MaximizeBox = False
                box.ShowInTaskbar = False
                Dim textSize As Size = TextRenderer.MeasureText(text, box.Font, New Size(400, 0), TextFormatFlags.WordBreak)
                box.ClientSize = New Size(430, textSize.Height + 72)
                Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
                For index As Integer = answers.Length - 1 To 0 Step -1
                    Dim answerButton As New Button With {.Text = answers(index).ToString(), .DialogResult = answers(index)}
                    bar.Controls.Add(answerButton)
                    If index = 0 Then box.AcceptButton = answerButton
                Next
                box.Controls.Add(New Label With {.Text = text, .Dock = DockStyle.Fill, .Padding = New Padding(12)})
                box.Controls.Add(bar)
                Return box.ShowDialog()
            End Using
        End Function

    End Class

End Namespace
