<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsfrmReactivate
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtProductSerial = New DevExpress.XtraEditors.TextEdit
        Me.cmdOKay = New DevExpress.XtraEditors.SimpleButton
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.txtProductSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(29, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(284, 39)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Below are the steps that require for the system to reactivate again or to update " & _
            "your product serial. For more information call your Administrator."
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(29, 70)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(164, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Please input your Product Serial:"
        '
        'txtProductSerial
        '
        Me.txtProductSerial.Location = New System.Drawing.Point(125, 98)
        Me.txtProductSerial.Name = "txtProductSerial"
        Me.txtProductSerial.Size = New System.Drawing.Size(249, 20)
        Me.txtProductSerial.TabIndex = 2
        '
        'cmdOKay
        '
        Me.cmdOKay.Location = New System.Drawing.Point(299, 161)
        Me.cmdOKay.Name = "cmdOKay"
        Me.cmdOKay.Size = New System.Drawing.Size(75, 23)
        Me.cmdOKay.TabIndex = 3
        Me.cmdOKay.Text = "Next"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Sharp Plus"
        '
        'clsfrmReactivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(389, 196)
        Me.Controls.Add(Me.cmdOKay)
        Me.Controls.Add(Me.txtProductSerial)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "clsfrmReactivate"
        Me.Text = "Reactivate"
        CType(Me.txtProductSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdOKay As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
End Class
