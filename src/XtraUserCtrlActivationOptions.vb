''' <summary>
''' Handles its own Load event with an empty handler, so loading runs no extra code.
''' </summary>
Public Class XtraUserCtrlActivationOptions

    Private Sub XtraUserCtrlActivationOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


End Class
