Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserCtrlEnterActivationCode
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtActivationCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlActivation As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblResult As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIndentification As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRequestCode As DevExpress.XtraEditors.TextEdit

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtActivationCode = New DevExpress.XtraEditors.TextEdit
        Me.pnlActivation = New DevExpress.XtraEditors.PanelControl
        Me.lblText = New DevExpress.XtraEditors.LabelControl
        Me.lblResult = New DevExpress.XtraEditors.LabelControl
        Me.lblIndentification = New DevExpress.XtraEditors.LabelControl
        Me.txtRequestCode = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtActivationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlActivation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlActivation.SuspendLayout()
        CType(Me.txtRequestCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtActivationCode
        '
        Me.txtActivationCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtActivationCode.EditValue = ""
        Me.txtActivationCode.Location = New System.Drawing.Point(5, 14)
        Me.txtActivationCode.Name = "txtActivationCode"
        Me.txtActivationCode.Size = New System.Drawing.Size(693, 20)
        Me.txtActivationCode.TabIndex = 0
        '
        'pnlActivation
        '
        Me.pnlActivation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlActivation.Controls.Add(Me.txtActivationCode)
        Me.pnlActivation.Location = New System.Drawing.Point(13, 114)
        Me.pnlActivation.Name = "pnlActivation"
        Me.pnlActivation.Size = New System.Drawing.Size(703, 48)
        Me.pnlActivation.TabIndex = 7
        '
        'lblText
        '
        Me.lblText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblText.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblText.Location = New System.Drawing.Point(13, 94)
        Me.lblText.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(665, 20)
        Me.lblText.TabIndex = 8
        Me.lblText.Text = "Please input your activation code:"
        '
        'lblResult
        '
        Me.lblResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResult.Appearance.Options.UseTextOptions = True
        Me.lblResult.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblResult.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblResult.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblResult.Location = New System.Drawing.Point(13, 174)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(703, 210)
        Me.lblResult.TabIndex = 9
        '
        'lblIndentification
        '
        Me.lblIndentification.Appearance.Options.UseTextOptions = True
        Me.lblIndentification.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblIndentification.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblIndentification.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblIndentification.Location = New System.Drawing.Point(13, 33)
        Me.lblIndentification.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.lblIndentification.Name = "lblIndentification"
        Me.lblIndentification.Size = New System.Drawing.Size(143, 17)
        Me.lblIndentification.TabIndex = 10
        Me.lblIndentification.Text = "Your indentification key:"
        '
        'txtRequestCode
        '
        Me.txtRequestCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRequestCode.Location = New System.Drawing.Point(13, 55)
        Me.txtRequestCode.Name = "txtRequestCode"
        Me.txtRequestCode.Properties.ReadOnly = True
        Me.txtRequestCode.Size = New System.Drawing.Size(703, 20)
        Me.txtRequestCode.TabIndex = 11
        '
        'XtraUserCtrlEnterActivationCode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lblResult)
        Me.Controls.Add(Me.lblIndentification)
        Me.Controls.Add(Me.txtRequestCode)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.pnlActivation)
        Me.Name = "XtraUserCtrlEnterActivationCode"
        Me.Size = New System.Drawing.Size(727, 387)
        CType(Me.txtActivationCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlActivation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlActivation.ResumeLayout(False)
        CType(Me.txtRequestCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
