<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XtraFrmPDAActivation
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XtraFrmPDAActivation))
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.WizardControlActivation = New DevExpress.XtraWizard.WizardControl()
        Me.ActivationWizard = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.FirstPage = New DevExpress.XtraWizard.WizardPage()
        Me.ChkWithProxy = New DevExpress.XtraEditors.CheckEdit()
        Me.chkProceedWithActivation = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtProductSerialNo = New DevExpress.XtraEditors.TextEdit()
        Me.lblProductSerial = New DevExpress.XtraEditors.LabelControl()
        Me.txtIdentificationID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cmdSaveAsText = New DevExpress.XtraEditors.SimpleButton()
        Me.FinalPage = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.SecondPage = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.lblStep1Desc = New DevExpress.XtraEditors.LabelControl()
        Me.ThirdPage = New DevExpress.XtraWizard.WizardPage()
        Me.cmdGenAgain = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtActivationCode = New DevExpress.XtraEditors.TextEdit()
        CType(Me.WizardControlActivation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControlActivation.SuspendLayout()
        Me.FirstPage.SuspendLayout()
        CType(Me.ChkWithProxy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkProceedWithActivation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProductSerialNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIdentificationID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondPage.SuspendLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThirdPage.SuspendLayout()
        CType(Me.txtActivationCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = Activation.g_strskinName
        '
        'WizardControlActivation
        '
        Me.WizardControlActivation.Controls.Add(Me.ActivationWizard)
        Me.WizardControlActivation.Controls.Add(Me.FirstPage)
        Me.WizardControlActivation.Controls.Add(Me.FinalPage)
        Me.WizardControlActivation.Controls.Add(Me.SecondPage)
        Me.WizardControlActivation.Controls.Add(Me.ThirdPage)
        Me.WizardControlActivation.ImageLayout = System.Windows.Forms.ImageLayout.None
        Me.WizardControlActivation.Name = "WizardControlActivation"
        Me.WizardControlActivation.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.ActivationWizard, Me.FirstPage, Me.SecondPage, Me.ThirdPage, Me.FinalPage})
        '
        'ActivationWizard
        '
        Me.ActivationWizard.IntroductionText = resources.GetString("ActivationWizard.IntroductionText")
        Me.ActivationWizard.Name = "ActivationWizard"
        Me.ActivationWizard.ProceedText = ""
        Me.ActivationWizard.Size = New System.Drawing.Size(379, 273)
        Me.ActivationWizard.Text = "Welcome to Activation Wizard"
        '
        'FirstPage
        '
        Me.FirstPage.Controls.Add(Me.ChkWithProxy)
        Me.FirstPage.Controls.Add(Me.chkProceedWithActivation)
        Me.FirstPage.Controls.Add(Me.LabelControl6)
        Me.FirstPage.Controls.Add(Me.LabelControl5)
        Me.FirstPage.Controls.Add(Me.txtProductSerialNo)
        Me.FirstPage.Controls.Add(Me.lblProductSerial)
        Me.FirstPage.Controls.Add(Me.txtIdentificationID)
        Me.FirstPage.Controls.Add(Me.LabelControl4)
        Me.FirstPage.Controls.Add(Me.cmdSaveAsText)
        Me.FirstPage.DescriptionText = ""
        Me.FirstPage.Name = "FirstPage"
        Me.FirstPage.Size = New System.Drawing.Size(564, 261)
        Me.FirstPage.Text = "Step 1: Submit Identification ID"
        '
        'ChkWithProxy
        '
        Me.ChkWithProxy.Location = New System.Drawing.Point(139, 204)
        Me.ChkWithProxy.Name = "ChkWithProxy"
        Me.ChkWithProxy.Properties.Caption = "Proxy Settings (Check this if you are going to use Proxy Settings)"
        Me.ChkWithProxy.Size = New System.Drawing.Size(224, 18)
        Me.ChkWithProxy.TabIndex = 63
        '
        'chkProceedWithActivation
        '
        Me.chkProceedWithActivation.Location = New System.Drawing.Point(139, 229)
        Me.chkProceedWithActivation.Name = "chkProceedWithActivation"
        Me.chkProceedWithActivation.Properties.Caption = "Proceed with activation (unable to open (Step1: Submit Identification ID) in web " & _
            "browser or no internet access)"
        Me.chkProceedWithActivation.Size = New System.Drawing.Size(344, 18)
        Me.chkProceedWithActivation.TabIndex = 62
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(140, 144)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(343, 13)
        Me.LabelControl6.TabIndex = 61
        Me.LabelControl6.Text = "Once completed, Please Proceed to (Step 2: Activation Information)."
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.LineVisible = True
        Me.LabelControl5.Location = New System.Drawing.Point(21, 18)
        Me.LabelControl5.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(427, 33)
        Me.LabelControl5.TabIndex = 60
        Me.LabelControl5.Text = "Please Submit your Product Serial No to begin the activation process if you don'" & _
            "t have Identification ID."
        '
        'txtProductSerialNo
        '
        Me.txtProductSerialNo.Location = New System.Drawing.Point(140, 67)
        Me.txtProductSerialNo.Name = "txtProductSerialNo"
        Me.txtProductSerialNo.Properties.NullText = "Enter Your Serial No"
        Me.txtProductSerialNo.Size = New System.Drawing.Size(396, 20)
        Me.txtProductSerialNo.TabIndex = 59
        '
        'lblProductSerial
        '
        Me.lblProductSerial.Location = New System.Drawing.Point(64, 70)
        Me.lblProductSerial.Name = "lblProductSerial"
        Me.lblProductSerial.Size = New System.Drawing.Size(70, 13)
        Me.lblProductSerial.TabIndex = 58
        Me.lblProductSerial.Text = "Product Serial: "
        '
        'txtIdentificationID
        '
        Me.txtIdentificationID.Location = New System.Drawing.Point(141, 108)
        Me.txtIdentificationID.Name = "txtIdentificationID"
        Me.txtIdentificationID.Properties.NullText = "Your Identification ID"
        Me.txtIdentificationID.Properties.ReadOnly = True
        Me.txtIdentificationID.Size = New System.Drawing.Size(395, 20)
        Me.txtIdentificationID.TabIndex = 57
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(54, 111)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl4.TabIndex = 56
        Me.LabelControl4.Text = "Identification ID: "
        '
        'cmdSaveAsText
        '
        Me.cmdSaveAsText.Location = New System.Drawing.Point(141, 172)
        Me.cmdSaveAsText.Name = "cmdSaveAsText"
        Me.cmdSaveAsText.Size = New System.Drawing.Size(98, 23)
        Me.cmdSaveAsText.TabIndex = 11
        Me.cmdSaveAsText.Text = "Save As Text..."
        '
        'FinalPage
        '
        Me.FinalPage.Name = "FinalPage"
        Me.FinalPage.Size = New System.Drawing.Size(379, 273)
        '
        'SecondPage
        '
        Me.SecondPage.Controls.Add(Me.LabelControl3)
        Me.SecondPage.Controls.Add(Me.LabelControl2)
        Me.SecondPage.Controls.Add(Me.LabelControl1)
        Me.SecondPage.Controls.Add(Me.txtPassword)
        Me.SecondPage.Controls.Add(Me.txtEmail)
        Me.SecondPage.Controls.Add(Me.lblStep1Desc)
        Me.SecondPage.DescriptionText = ""
        Me.SecondPage.Name = "SecondPage"
        Me.SecondPage.Size = New System.Drawing.Size(564, 261)
        Me.SecondPage.Text = "Step 2: Activation Information"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(140, 144)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(370, 26)
        Me.LabelControl3.TabIndex = 62
        Me.LabelControl3.Text = "Note: In the below of Step 2 filed, please use the same credential that you use " & _
            "when registering or submitting your Product Serial No into lansaLor website "
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(84, 108)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl2.TabIndex = 45
        Me.LabelControl2.Text = "Password:"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(64, 70)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl1.TabIndex = 44
        Me.LabelControl1.Text = "Email Account:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(143, 105)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.NullText = "Enter Your Password"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(318, 20)
        Me.txtPassword.TabIndex = 43
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(143, 67)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.NullText = "Enter Your Email"
        Me.txtEmail.Size = New System.Drawing.Size(318, 20)
        Me.txtEmail.TabIndex = 42
        '
        'lblStep1Desc
        '
        Me.lblStep1Desc.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblStep1Desc.LineVisible = True
        Me.lblStep1Desc.Location = New System.Drawing.Point(21, 18)
        Me.lblStep1Desc.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.lblStep1Desc.Name = "lblStep1Desc"
        Me.lblStep1Desc.Size = New System.Drawing.Size(427, 33)
        Me.lblStep1Desc.TabIndex = 41
        Me.lblStep1Desc.Text = "Please Enter your Email Address and Password to begin the activation process. "
        '
        'ThirdPage
        '
        Me.ThirdPage.Controls.Add(Me.cmdGenAgain)
        Me.ThirdPage.Controls.Add(Me.LabelControl8)
        Me.ThirdPage.Controls.Add(Me.LabelControl7)
        Me.ThirdPage.Controls.Add(Me.txtActivationCode)
        Me.ThirdPage.DescriptionText = ""
        Me.ThirdPage.Name = "ThirdPage"
        Me.ThirdPage.Size = New System.Drawing.Size(564, 261)
        Me.ThirdPage.Text = "Step 3:  Gen Activation Code"
        '
        'cmdGenAgain
        '
        Me.cmdGenAgain.Location = New System.Drawing.Point(143, 94)
        Me.cmdGenAgain.Name = "cmdGenAgain"
        Me.cmdGenAgain.Size = New System.Drawing.Size(127, 23)
        Me.cmdGenAgain.TabIndex = 65
        Me.cmdGenAgain.Text = "Generate Again"
        Me.cmdGenAgain.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(78, 123)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(351, 13)
        Me.LabelControl8.TabIndex = 64
        Me.LabelControl8.Text = "Once completed, Please Proceed to the next process of the application activation." & _
            ""
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.LineVisible = True
        Me.LabelControl7.Location = New System.Drawing.Point(21, 18)
        Me.LabelControl7.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(524, 33)
        Me.LabelControl7.TabIndex = 63
        Me.LabelControl7.Text = "Below is your unique Activation Code that you can use to activate this applicatio" & _
            "n. Once copy the activation code, please never closing this wizard process until" & _
            " you have fully activated the software. "
        '
        'txtActivationCode
        '
        Me.txtActivationCode.Location = New System.Drawing.Point(21, 67)
        Me.txtActivationCode.Name = "txtActivationCode"
        Me.txtActivationCode.Properties.ReadOnly = True
        Me.txtActivationCode.Size = New System.Drawing.Size(524, 20)
        Me.txtActivationCode.TabIndex = 62
        '
        'XtraFrmPDAActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 406)
        Me.Controls.Add(Me.WizardControlActivation)
        Me.Name = "XtraFrmPDAActivation"
        Me.Text = "Activation"
        CType(Me.WizardControlActivation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControlActivation.ResumeLayout(False)
        Me.FirstPage.ResumeLayout(False)
        Me.FirstPage.PerformLayout()
        CType(Me.ChkWithProxy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkProceedWithActivation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProductSerialNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIdentificationID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondPage.ResumeLayout(False)
        Me.SecondPage.PerformLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ThirdPage.ResumeLayout(False)
        Me.ThirdPage.PerformLayout()
        CType(Me.txtActivationCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents WizardControlActivation As DevExpress.XtraWizard.WizardControl
    Friend WithEvents ActivationWizard As DevExpress.XtraWizard.WelcomeWizardPage
    Friend WithEvents FirstPage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents ChkWithProxy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkProceedWithActivation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProductSerialNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProductSerial As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIdentificationID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmdSaveAsText As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FinalPage As DevExpress.XtraWizard.CompletionWizardPage
    Friend WithEvents SecondPage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblStep1Desc As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ThirdPage As DevExpress.XtraWizard.WizardPage
    Friend WithEvents cmdGenAgain As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtActivationCode As DevExpress.XtraEditors.TextEdit
End Class
