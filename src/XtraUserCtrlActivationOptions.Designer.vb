<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserCtrlActivationOptions
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents rdOptions As DevExpress.XtraEditors.RadioGroup

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdOptions = New DevExpress.XtraEditors.RadioGroup()
        Me.lblText = New DevExpress.XtraEditors.LabelControl()
        CType(Me.rdOptions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdOptions
        '
        Me.rdOptions.EditValue = "Online Activation"
        Me.rdOptions.Location = New System.Drawing.Point(35, 61)
        Me.rdOptions.Name = "rdOptions"
        Me.rdOptions.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Online Activation", "Online Activation"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Offline Activation", "Offline Activation")})
        Me.rdOptions.Size = New System.Drawing.Size(350, 60)
        Me.rdOptions.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblText.Location = New System.Drawing.Point(35, 28)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(350, 27)
        Me.lblText.TabIndex = 1
        Me.lblText.Text = "Select the activation method to be used."
        '
        'XtraUserCtrlActivationOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.rdOptions)
        Me.Name = "XtraUserCtrlActivationOptions"
        Me.Size = New System.Drawing.Size(557, 377)
        CType(Me.rdOptions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblText As DevExpress.XtraEditors.LabelControl

End Class
