<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraUserCtrlEnterCompanyInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraUserCtrlEnterCompanyInfo))
        Me.lblText = New DevExpress.XtraEditors.LabelControl()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.txtCompanyURL = New DevExpress.XtraEditors.TextEdit()
        Me.txtcompanyName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.txtPosition = New DevExpress.XtraEditors.TextEdit()
        Me.txtContactPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEmail = New DevExpress.XtraEditors.LabelControl()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFaxNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPostCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtCountryCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.cboCountry = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFCountryCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.cboState = New DevExpress.XtraEditors.TextEdit()
        Me.txtRequestCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlAuthentication = New DevExpress.XtraEditors.PanelControl()
        Me.lblDesc = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOrderCode = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAPassword = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAEmail = New DevExpress.XtraEditors.TextEdit()
        Me.pnlCompanyInfo = New DevExpress.XtraEditors.PanelControl()
        CType(Me.txtCompanyURL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCountryCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFCountryCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequestCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAuthentication, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAuthentication.SuspendLayout()
        CType(Me.txtOrderCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCompanyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCompanyInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Appearance.ImageList = Me.ImageList
        Me.lblText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblText.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblText.Location = New System.Drawing.Point(11, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(391, 15)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Company Address"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "warning.gif")
        '
        'txtCompanyURL
        '
        Me.txtCompanyURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompanyURL.Location = New System.Drawing.Point(471, 164)
        Me.txtCompanyURL.Name = "txtCompanyURL"
        Me.txtCompanyURL.Size = New System.Drawing.Size(233, 20)
        Me.txtCompanyURL.TabIndex = 39
        '
        'txtcompanyName
        '
        Me.txtcompanyName.Location = New System.Drawing.Point(106, 47)
        Me.txtcompanyName.Name = "txtcompanyName"
        Me.txtcompanyName.Size = New System.Drawing.Size(244, 20)
        Me.txtcompanyName.TabIndex = 5
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl1.Appearance.ImageIndex = 0
        Me.LabelControl1.Appearance.ImageList = Me.ImageList
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.Location = New System.Drawing.Point(-9, 47)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(109, 20)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Company Name"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(386, 167)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "Company URL"
        '
        'LabelControl3
        '
        Me.LabelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Navy
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(365, 19)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(339, 21)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Contact Information"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(473, 92)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(231, 20)
        Me.txtEmail.TabIndex = 29
        '
        'txtPosition
        '
        Me.txtPosition.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPosition.Location = New System.Drawing.Point(473, 68)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(231, 20)
        Me.txtPosition.TabIndex = 27
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactPerson.Location = New System.Drawing.Point(473, 45)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(231, 20)
        Me.txtContactPerson.TabIndex = 25
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl4.Appearance.ImageIndex = 0
        Me.LabelControl4.Appearance.ImageList = Me.ImageList
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl4.Location = New System.Drawing.Point(365, 46)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(102, 17)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "Contact Person"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl5.Appearance.ImageIndex = 0
        Me.LabelControl5.Appearance.ImageList = Me.ImageList
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl5.Location = New System.Drawing.Point(392, 118)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl5.TabIndex = 30
        Me.LabelControl5.Text = "Company Tel #"
        '
        'lblEmail
        '
        Me.lblEmail.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblEmail.Appearance.ImageIndex = 0
        Me.lblEmail.Appearance.ImageList = Me.ImageList
        Me.lblEmail.Appearance.Options.UseForeColor = True
        Me.lblEmail.Appearance.Options.UseTextOptions = True
        Me.lblEmail.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblEmail.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblEmail.Location = New System.Drawing.Point(388, 94)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(79, 16)
        Me.lblEmail.TabIndex = 28
        Me.lblEmail.Text = "Contact Email"
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.EditValue = ""
        Me.txtPhone.Location = New System.Drawing.Point(548, 115)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(156, 20)
        Me.txtPhone.TabIndex = 33
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl7.Appearance.ImageList = Me.ImageList
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl7.Location = New System.Drawing.Point(376, 68)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(91, 17)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Contact Title"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFaxNo.Location = New System.Drawing.Point(548, 138)
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.Size = New System.Drawing.Size(156, 20)
        Me.txtFaxNo.TabIndex = 37
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(410, 142)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl8.TabIndex = 34
        Me.LabelControl8.Text = "Fax Number"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(106, 165)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(244, 20)
        Me.txtCity.TabIndex = 17
        '
        'txtAddress4
        '
        Me.txtAddress4.Location = New System.Drawing.Point(106, 142)
        Me.txtAddress4.Name = "txtAddress4"
        Me.txtAddress4.Size = New System.Drawing.Size(244, 20)
        Me.txtAddress4.TabIndex = 15
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(106, 119)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(244, 20)
        Me.txtAddress3.TabIndex = 13
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(106, 96)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(244, 20)
        Me.txtAddress2.TabIndex = 11
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(106, 73)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(244, 20)
        Me.txtAddress1.TabIndex = 9
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl9.Appearance.ImageIndex = 0
        Me.LabelControl9.Appearance.ImageList = Me.ImageList
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Appearance.Options.UseTextOptions = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl9.Location = New System.Drawing.Point(21, 73)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(79, 20)
        Me.LabelControl9.TabIndex = 8
        Me.LabelControl9.Text = "Address1"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(21, 97)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl10.TabIndex = 10
        Me.LabelControl10.Text = "Address2"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(21, 120)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(79, 17)
        Me.LabelControl11.TabIndex = 12
        Me.LabelControl11.Text = "Address3"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(21, 142)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(79, 20)
        Me.LabelControl12.TabIndex = 14
        Me.LabelControl12.Text = "Address4"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl13.Appearance.ImageIndex = 0
        Me.LabelControl13.Appearance.ImageList = Me.ImageList
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl13.Location = New System.Drawing.Point(23, 236)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(77, 17)
        Me.LabelControl13.TabIndex = 22
        Me.LabelControl13.Text = "Country"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl14.Appearance.ImageIndex = 0
        Me.LabelControl14.Appearance.ImageList = Me.ImageList
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl14.Location = New System.Drawing.Point(21, 164)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(79, 21)
        Me.LabelControl14.TabIndex = 16
        Me.LabelControl14.Text = "City / Town"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl15.Appearance.Options.UseForeColor = True
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl15.Location = New System.Drawing.Point(39, 213)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(62, 17)
        Me.LabelControl15.TabIndex = 20
        Me.LabelControl15.Text = "State"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl16.Location = New System.Drawing.Point(21, 185)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(79, 25)
        Me.LabelControl16.TabIndex = 18
        Me.LabelControl16.Text = "Postcode"
        '
        'txtPostCode
        '
        Me.txtPostCode.Location = New System.Drawing.Point(106, 188)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(244, 20)
        Me.txtPostCode.TabIndex = 19
        '
        'txtCountryCode
        '
        Me.txtCountryCode.EditValue = ""
        Me.txtCountryCode.Location = New System.Drawing.Point(473, 115)
        Me.txtCountryCode.Name = "txtCountryCode"
        Me.txtCountryCode.Size = New System.Drawing.Size(53, 20)
        Me.txtCountryCode.TabIndex = 31
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(529, 118)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl17.TabIndex = 32
        Me.LabelControl17.Text = "-"
        '
        'cboCountry
        '
        Me.cboCountry.Location = New System.Drawing.Point(106, 234)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCountry.Properties.Items.AddRange(New Object() {"AFGHANISTAN", "ALBANIA", "ALGERIA", "ANDORRA", "ANGOLA", "ANTIGUA AND BARBUDA", "ARGENTINA", "ARMENIA", "AUSTRALIA", "AUSTRIA", "AZERBAIJAN", "BAHAMAS", "BAHRAIN", "BANGLADESH", "BARBADOS", "BELARUS", "BELGIUM", "BELIZE", "BENIN", "BHUTAN", "BOLIVIA", "BOSNIA AND HERZEGOVINA", "BOTSWANA", "BRAZIL", "BRUNEI", "BULGARIA", "BURKINA FASO", "BURUNDI", "CAMBODIA", "CAMEROON", "CANADA", "CAPE VERDE", "CENTRAL AFRICAN REPUBLIC", "CHAD", "CHILE", "CHINA", "COLOMBIA", "COMOROS", "CONGO THE DEMOCRATIC REPUBLIC OF THE", "CONGO THE REPUBLIC OF THE", "COSTA RICA", "COTE D'IVOIRE", "CROATIA", "CUBA", "CYPRUS", "CZECH REPUBLIC", "DENMARK", "DJIBOUTI", "DOMINICA", "DOMINICAN REPUBLIC", "EAST TIMOR", "ECUADOR", "EGYPT", "EL SALVADOR", "EQUATORIAL GUINEA", "ERITREA", "ESTONIA", "ETHIOPIA", "FIJI", "FINLAND", "FRANCE", "GABON", "GAMBIA", "GEORGIA", "GERMANY", "GHANA", "GREECE", "GRENADA", "GUATEMALA", "GUINEA", "GUINEA-BISSAU", "GUYANA", "HAITI", "HOLY SEE (VATICAN CITY)", "HONDURAS", "HONG KONG", "HUNGARY", "ICELAND", "INDIA", "INDONESIA", "IRAN", "IRAQ", "IRELAND", "ISRAEL", "ITALY", "JAMAICA", "JAPAN", "JERSEY", "JORDAN", "KAZAKSTAN", "KENYA", "KIRIBATI", "KOREA NORTH", "KOREA SOUTH", "KUWAIT", "KYRGYZSTAN", "LAOS", "LATVIA", "LEBANON", "LESOTHO", "LIBERIA", "LIBYAN ARAB JAMAHIRIYA", "LIECHTENSTEIN", "LITHUANIA", "LUXEMBOURG", "MACEDONIA", "MADAGASCAR", "MALAWI", "MALAYSIA", "MALDIVES", "MALI", "MALTA", "MARSHALL ISLANDS", "MAURITANIA", "MAURITIUS", "MEXICO", "MICRONESIA", "MOLDOVA", "MONACO", "MONGOLIA", "MONTENEGRO", "MOROCCO", "MOZAMBIQUE", "MYANMAR", "NAMIBIA", "NAURU", "NEPAL", "NETHERLANDS", "NEW ZEALAND", "NICARAGUA", "NIGER", "NIGERIA", "NORWAY", "OMAN", "PAKISTAN", "PALAU", "PALESTINIAN TERRITORY", "PANAMA", "PAPUA NEW GUINEA", "PARAGUAY", "PERU", "PHILIPPINES", "POLAND", "PORTUGAL", "POLYNESIA", "QATAR", "ROMANIA", "RUSSIA", "RWANDA", "SAINT KITTS AND NEVIS", "SAINT LUCIA", "SAINT VINCENT AND THE GRENADINES", "SAMOA", "SAN MARINO", "SAO TOME AND PRINCIPE", "SAUDI ARABIA", "SENEGAL", "SERBIA", "SEYCHELLES", "SIERRA LEONE", "SINGAPORE", "SLOVAKIA", "SLOVENIA", "SOLOMON ISLANDS", "SOMALIA", "SOUTH AFRICA", "SPAIN", "SRI LANKA", "SUDAN", "SUDAN SOUTH", "SURINAME", "SWAZILAND", "SWEDEN", "SWITZERLAND", "SYRIAN ARAB REPUBLIC", "TAIWAN", "TAJIKISTAN", "TANZANIA", "THAILAND", "TOGO", "TONGA", "TRINIDAD AND TOBAGO", "TUNISIA", "TURKEY", "TURKMENISTAN", "TUVALU", "UGANDA", "UKRAINE", "UNITED ARAB EMIRATES", "UNITED KINGDOM", "UNITED STATES OF AMERICA", "URUGUAY", "UZBEKISTAN", "VANUATU", "VENEZUELA", "VIET NAM", "YEMEN", "ZAMBIA", "ZIMBABWE"})
        Me.cboCountry.Size = New System.Drawing.Size(244, 20)
        Me.cboCountry.TabIndex = 23
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl6.Appearance.ImageIndex = 0
        Me.LabelControl6.Appearance.ImageList = Me.ImageList
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl6.Location = New System.Drawing.Point(548, -3)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(156, 21)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Telephone No:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(529, 141)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl18.TabIndex = 36
        Me.LabelControl18.Text = "-"
        '
        'txtFCountryCode
        '
        Me.txtFCountryCode.EditValue = ""
        Me.txtFCountryCode.Location = New System.Drawing.Point(473, 138)
        Me.txtFCountryCode.Name = "txtFCountryCode"
        Me.txtFCountryCode.Size = New System.Drawing.Size(53, 20)
        Me.txtFCountryCode.TabIndex = 35
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.Navy
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(4, 19)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(346, 21)
        Me.LabelControl19.TabIndex = 2
        Me.LabelControl19.Text = "Registered Address"
        '
        'cboState
        '
        Me.cboState.Location = New System.Drawing.Point(106, 211)
        Me.cboState.Name = "cboState"
        Me.cboState.Properties.MaxLength = 50
        Me.cboState.Size = New System.Drawing.Size(244, 20)
        Me.cboState.TabIndex = 21
        '
        'txtRequestCode
        '
        Me.txtRequestCode.Location = New System.Drawing.Point(442, 230)
        Me.txtRequestCode.Name = "txtRequestCode"
        Me.txtRequestCode.Properties.ReadOnly = True
        Me.txtRequestCode.Size = New System.Drawing.Size(180, 20)
        Me.txtRequestCode.TabIndex = 43
        Me.txtRequestCode.Visible = False
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.LabelControl20.Location = New System.Drawing.Point(7, 10)
        Me.LabelControl20.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(64, 18)
        Me.LabelControl20.TabIndex = 45
        Me.LabelControl20.Text = "Alias User"
        '
        'pnlAuthentication
        '
        Me.pnlAuthentication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAuthentication.Controls.Add(Me.lblDesc)
        Me.pnlAuthentication.Controls.Add(Me.LabelControl23)
        Me.pnlAuthentication.Controls.Add(Me.txtOrderCode)
        Me.pnlAuthentication.Controls.Add(Me.LabelControl22)
        Me.pnlAuthentication.Controls.Add(Me.txtAPassword)
        Me.pnlAuthentication.Controls.Add(Me.LabelControl21)
        Me.pnlAuthentication.Controls.Add(Me.LabelControl20)
        Me.pnlAuthentication.Controls.Add(Me.txtAEmail)
        Me.pnlAuthentication.Location = New System.Drawing.Point(5, 3)
        Me.pnlAuthentication.Name = "pnlAuthentication"
        Me.pnlAuthentication.Size = New System.Drawing.Size(717, 111)
        Me.pnlAuthentication.TabIndex = 44
        '
        'lblDesc
        '
        Me.lblDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDesc.Appearance.Options.UseTextOptions = True
        Me.lblDesc.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblDesc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDesc.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.lblDesc.Location = New System.Drawing.Point(303, 5)
        Me.lblDesc.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(408, 101)
        Me.lblDesc.TabIndex = 51
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Appearance.Options.UseTextOptions = True
        Me.LabelControl23.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl23.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.LabelControl23.Location = New System.Drawing.Point(7, 87)
        Me.LabelControl23.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(64, 17)
        Me.LabelControl23.TabIndex = 50
        Me.LabelControl23.Text = "Order No:"
        '
        'txtOrderCode
        '
        Me.txtOrderCode.EditValue = ""
        Me.txtOrderCode.Location = New System.Drawing.Point(77, 86)
        Me.txtOrderCode.Name = "txtOrderCode"
        Me.txtOrderCode.Size = New System.Drawing.Size(220, 20)
        Me.txtOrderCode.TabIndex = 2
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseTextOptions = True
        Me.LabelControl22.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl22.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.LabelControl22.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(64, 17)
        Me.LabelControl22.TabIndex = 48
        Me.LabelControl22.Text = "Password:"
        '
        'txtAPassword
        '
        Me.txtAPassword.EditValue = ""
        Me.txtAPassword.Location = New System.Drawing.Point(77, 60)
        Me.txtAPassword.Name = "txtAPassword"
        Me.txtAPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAPassword.Size = New System.Drawing.Size(220, 20)
        Me.txtAPassword.TabIndex = 1
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.RightCenter
        Me.LabelControl21.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl21.Margin = New System.Windows.Forms.Padding(30, 3, 3, 3)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(64, 16)
        Me.LabelControl21.TabIndex = 46
        Me.LabelControl21.Text = "Email:"
        '
        'txtAEmail
        '
        Me.txtAEmail.EditValue = ""
        Me.txtAEmail.Location = New System.Drawing.Point(77, 34)
        Me.txtAEmail.Name = "txtAEmail"
        Me.txtAEmail.Size = New System.Drawing.Size(220, 20)
        Me.txtAEmail.TabIndex = 0
        '
        'pnlCompanyInfo
        '
        Me.pnlCompanyInfo.Controls.Add(Me.lblText)
        Me.pnlCompanyInfo.Controls.Add(Me.txtcompanyName)
        Me.pnlCompanyInfo.Controls.Add(Me.txtRequestCode)
        Me.pnlCompanyInfo.Controls.Add(Me.txtCompanyURL)
        Me.pnlCompanyInfo.Controls.Add(Me.cboState)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl1)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl19)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl2)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl18)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl3)
        Me.pnlCompanyInfo.Controls.Add(Me.txtFCountryCode)
        Me.pnlCompanyInfo.Controls.Add(Me.txtContactPerson)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl6)
        Me.pnlCompanyInfo.Controls.Add(Me.txtPosition)
        Me.pnlCompanyInfo.Controls.Add(Me.cboCountry)
        Me.pnlCompanyInfo.Controls.Add(Me.txtEmail)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl17)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl4)
        Me.pnlCompanyInfo.Controls.Add(Me.txtCountryCode)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl5)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl16)
        Me.pnlCompanyInfo.Controls.Add(Me.lblEmail)
        Me.pnlCompanyInfo.Controls.Add(Me.txtPostCode)
        Me.pnlCompanyInfo.Controls.Add(Me.txtPhone)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl15)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl7)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl14)
        Me.pnlCompanyInfo.Controls.Add(Me.txtFaxNo)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl13)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl8)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl12)
        Me.pnlCompanyInfo.Controls.Add(Me.txtAddress1)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl11)
        Me.pnlCompanyInfo.Controls.Add(Me.txtAddress2)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl10)
        Me.pnlCompanyInfo.Controls.Add(Me.txtAddress3)
        Me.pnlCompanyInfo.Controls.Add(Me.LabelControl9)
        Me.pnlCompanyInfo.Controls.Add(Me.txtAddress4)
        Me.pnlCompanyInfo.Controls.Add(Me.txtCity)
        Me.pnlCompanyInfo.Location = New System.Drawing.Point(3, 120)
        Me.pnlCompanyInfo.Name = "pnlCompanyInfo"
        Me.pnlCompanyInfo.Size = New System.Drawing.Size(719, 260)
        Me.pnlCompanyInfo.TabIndex = 45
        Me.pnlCompanyInfo.Visible = False
        '
        'XtraUserCtrlEnterCompanyInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlCompanyInfo)
        Me.Controls.Add(Me.pnlAuthentication)
        Me.Name = "XtraUserCtrlEnterCompanyInfo"
        Me.Size = New System.Drawing.Size(730, 383)
        CType(Me.txtCompanyURL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCountryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFCountryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequestCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAuthentication, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAuthentication.ResumeLayout(False)
        CType(Me.txtOrderCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCompanyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCompanyInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblText As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCompanyURL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtcompanyName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPosition As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactPerson As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFaxNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtAddress1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPostCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents txtCountryCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCountry As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFCountryCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboState As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRequestCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlAuthentication As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrderCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDesc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlCompanyInfo As DevExpress.XtraEditors.PanelControl

End Class
