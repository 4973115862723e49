' User control for entering an activation code: it keeps frmActivation's cmdNext button enabled
' only while the text box holds non-blank text, and pressing Enter moves focus to that button.
Imports System.ComponentModel
Public Class XtraUserCtrlEnterActivationCode

    Public Sub New()

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub txtActivationCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtActivationCode.KeyPress
        ' Enter on a blank or whitespace-only code is ignored, so focus stays in the box.
        If e.KeyChar = Chr(Keys.Enter) Then
            If txtActivationCode.Text.Trim <> String.Empty Then
                frmActivation.cmdNext.Focus()
            End If
        End If
    End Sub

    Private Sub txtActivationCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivationCode.Leave

    End Sub

    Private Sub txtActivationCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtActivationCode.TextChanged
        ' Trim makes a code of only spaces count as empty; for example, "  " disables cmdNext.
        If txtActivationCode.Text.Trim <> String.Empty Then
            frmActivation.cmdNext.Enabled = True
        Else
            frmActivation.cmdNext.Enabled = False
        End If
    End Sub

    Private Sub XtraUserCtrlEnterActivationCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
