<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmCheckProductActivation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFrmCheckProductActivation))
        Me.cmdNext = New DevExpress.XtraEditors.SimpleButton
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdHelp = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.picWait = New System.Windows.Forms.PictureBox
        Me.cmdEmail = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton
        Me.cmdBack = New DevExpress.XtraEditors.SimpleButton
        Me.ImageLstBox = New DevExpress.XtraEditors.ImageListBoxControl
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl
        Me.pnlViewer = New DevExpress.XtraEditors.PanelControl
        Me.piclansaLorLogo = New System.Windows.Forms.PictureBox
        Me.picChop = New System.Windows.Forms.PictureBox
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageLstBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlViewer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlViewer.SuspendLayout()
        CType(Me.piclansaLorLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Location = New System.Drawing.Point(562, 8)
        Me.cmdNext.LookAndFeel.SkinName = "Xmas 2008 Blue"
        Me.cmdNext.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "&Next"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        Me.ImageList.Images.SetKeyName(1, "")
        '
        'cmdHelp
        '
        Me.cmdHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdHelp.Image = CType(resources.GetObject("cmdHelp.Image"), System.Drawing.Image)
        Me.cmdHelp.Location = New System.Drawing.Point(12, 8)
        Me.cmdHelp.LookAndFeel.SkinName = "Money Twins"
        Me.cmdHelp.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(75, 22)
        Me.cmdHelp.TabIndex = 0
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.Visible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.picWait)
        Me.PanelControl1.Controls.Add(Me.cmdEmail)
        Me.PanelControl1.Controls.Add(Me.cmdCancel)
        Me.PanelControl1.Controls.Add(Me.cmdPrint)
        Me.PanelControl1.Controls.Add(Me.cmdBack)
        Me.PanelControl1.Controls.Add(Me.cmdHelp)
        Me.PanelControl1.Controls.Add(Me.cmdNext)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 425)
        Me.PanelControl1.LookAndFeel.SkinName = "Office 2007 Blue"
        Me.PanelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(728, 42)
        Me.PanelControl1.TabIndex = 3
        '
        'picWait
        '
        Me.picWait.Image = CType(resources.GetObject("picWait.Image"), System.Drawing.Image)
        Me.picWait.Location = New System.Drawing.Point(107, 8)
        Me.picWait.Name = "picWait"
        Me.picWait.Size = New System.Drawing.Size(113, 22)
        Me.picWait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWait.TabIndex = 7
        Me.picWait.TabStop = False
        Me.picWait.Visible = False
        '
        'cmdEmail
        '
        Me.cmdEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEmail.Location = New System.Drawing.Point(481, 8)
        Me.cmdEmail.LookAndFeel.SkinName = "Road Warrior"
        Me.cmdEmail.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(75, 23)
        Me.cmdEmail.TabIndex = 6
        Me.cmdEmail.Text = "Email"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(641, 7)
        Me.cmdCancel.LookAndFeel.SkinName = "Road Warrior"
        Me.cmdCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.Location = New System.Drawing.Point(400, 8)
        Me.cmdPrint.LookAndFeel.SkinName = "Road Warrior"
        Me.cmdPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "Print"
        '
        'cmdBack
        '
        Me.cmdBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBack.Enabled = False
        Me.cmdBack.Location = New System.Drawing.Point(236, 8)
        Me.cmdBack.LookAndFeel.SkinName = "Road Warrior"
        Me.cmdBack.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(75, 23)
        Me.cmdBack.TabIndex = 2
        Me.cmdBack.Text = "&Back"
        Me.cmdBack.Visible = False
        '
        'ImageLstBox
        '
        Me.ImageLstBox.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ImageLstBox.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImageLstBox.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ImageLstBox.Appearance.Options.UseBackColor = True
        Me.ImageLstBox.Appearance.Options.UseFont = True
        Me.ImageLstBox.Appearance.Options.UseForeColor = True
        Me.ImageLstBox.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ImageLstBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.ImageLstBox.ImageList = Me.ImageList
        Me.ImageLstBox.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageListBoxItem() {New DevExpress.XtraEditors.Controls.ImageListBoxItem("Step 1", 0), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Step 2", 0), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Step 3"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Step 4")})
        Me.ImageLstBox.Location = New System.Drawing.Point(0, 0)
        Me.ImageLstBox.LookAndFeel.SkinName = "Pumpkin"
        Me.ImageLstBox.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ImageLstBox.Name = "ImageLstBox"
        Me.ImageLstBox.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.ImageLstBox.Size = New System.Drawing.Size(10, 425)
        Me.ImageLstBox.TabIndex = 0
        Me.ImageLstBox.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Arial Narrow", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.Image = CType(resources.GetObject("lblTitle.Appearance.Image"), System.Drawing.Image)
        Me.lblTitle.Appearance.Options.UseBackColor = True
        Me.lblTitle.Appearance.Options.UseFont = True
        Me.lblTitle.Appearance.Options.UseImage = True
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblTitle.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.lblTitle.LineVisible = True
        Me.lblTitle.Location = New System.Drawing.Point(10, 0)
        Me.lblTitle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(718, 36)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "  Activation"
        '
        'pnlViewer
        '
        Me.pnlViewer.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlViewer.Appearance.Options.UseBackColor = True
        Me.pnlViewer.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlViewer.Controls.Add(Me.piclansaLorLogo)
        Me.pnlViewer.Controls.Add(Me.picChop)
        Me.pnlViewer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlViewer.Location = New System.Drawing.Point(10, 36)
        Me.pnlViewer.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.pnlViewer.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlViewer.Name = "pnlViewer"
        Me.pnlViewer.Size = New System.Drawing.Size(718, 389)
        Me.pnlViewer.TabIndex = 2
        '
        'piclansaLorLogo
        '
        Me.piclansaLorLogo.Image = CType(resources.GetObject("piclansaLorLogo.Image"), System.Drawing.Image)
        Me.piclansaLorLogo.Location = New System.Drawing.Point(3, 0)
        Me.piclansaLorLogo.Name = "piclansaLorLogo"
        Me.piclansaLorLogo.Size = New System.Drawing.Size(261, 75)
        Me.piclansaLorLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.piclansaLorLogo.TabIndex = 1
        Me.piclansaLorLogo.TabStop = False
        Me.piclansaLorLogo.Visible = False
        '
        'picChop
        '
        Me.picChop.Image = CType(resources.GetObject("picChop.Image"), System.Drawing.Image)
        Me.picChop.Location = New System.Drawing.Point(270, 0)
        Me.picChop.Name = "picChop"
        Me.picChop.Size = New System.Drawing.Size(80, 75)
        Me.picChop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChop.TabIndex = 0
        Me.picChop.TabStop = False
        Me.picChop.Visible = False
        '
        'Timer
        '
        Me.Timer.Interval = 5
        '
        'XtraFrmCheckProductActivation
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 467)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlViewer)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.ImageLstBox)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.LookAndFeel.SkinName = "Casablanca"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "XtraFrmCheckProductActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Activation"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.picWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageLstBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlViewer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlViewer.ResumeLayout(False)
        CType(Me.piclansaLorLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents cmdHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ImageLstBox As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents cmdBack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlViewer As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picChop As System.Windows.Forms.PictureBox
    Friend WithEvents piclansaLorLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picWait As System.Windows.Forms.PictureBox
End Class
