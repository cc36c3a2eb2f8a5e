Partial Class MenuPage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuPage))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblFCRC_receiptNo = New System.Windows.Forms.Label()
        Me.lnkFCRC_PrintRC = New System.Windows.Forms.LinkLabel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_FCRCDigitised = New System.Windows.Forms.GroupBox()
        Me.FCRC_RBDigitisedYes = New System.Windows.Forms.RadioButton()
        Me.FCRC_RBDigitisedNo = New System.Windows.Forms.RadioButton()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtFCRC_ExpectedNoRec = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.FCRC_DatePicker = New System.Windows.Forms.DateTimePicker()
        Me.txtFCRC_FcPwd = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtFCRC_FcUserId = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.FC_ComboQuarter = New System.Windows.Forms.ComboBox()
        Me.FC_ComboMonth = New System.Windows.Forms.ComboBox()
        Me.FCRC_RBQuarter = New System.Windows.Forms.RadioButton()
        Me.FCRC_RBMonth = New System.Windows.Forms.RadioButton()
        Me.FCRC_RBYear = New System.Windows.Forms.RadioButton()
        Me.txtFCRC_Panno = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtFCRC_Tinno = New System.Windows.Forms.TextBox()
        Me.txtFCRC_challanamt = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.FC_ComboAssYear = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblerr = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PB22 = New System.Windows.Forms.PictureBox()
        Me.Linkbranchdetail = New System.Windows.Forms.LinkLabel()
        Me.lnkBranchDetail = New System.Windows.Forms.LinkLabel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PB21 = New System.Windows.Forms.PictureBox()
        Me.Linkmain = New System.Windows.Forms.LinkLabel()
        Me.LinkMainForm = New System.Windows.Forms.LinkLabel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.PB20 = New System.Windows.Forms.PictureBox()
        Me.LinkAnnxE = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexureE = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.PB16 = New System.Windows.Forms.PictureBox()
        Me.PB15 = New System.Windows.Forms.PictureBox()
        Me.PB14 = New System.Windows.Forms.PictureBox()
        Me.PB13 = New System.Windows.Forms.PictureBox()
        Me.PB12 = New System.Windows.Forms.PictureBox()
        Me.LinkAnnxB = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnxA = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx8d = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx8c = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx8b = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexureB = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexureA = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure8d = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure8c = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure8b = New System.Windows.Forms.LinkLabel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LinkAnnxD = New System.Windows.Forms.LinkLabel()
        Me.PB19 = New System.Windows.Forms.PictureBox()
        Me.lnkAnnexureD = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx1 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LinkCommAgent = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure1 = New System.Windows.Forms.LinkLabel()
        Me.PB18 = New System.Windows.Forms.PictureBox()
        Me.PB17 = New System.Windows.Forms.PictureBox()
        Me.LinkAnnxC = New System.Windows.Forms.LinkLabel()
        Me.PB11 = New System.Windows.Forms.PictureBox()
        Me.lnkAnnexureC = New System.Windows.Forms.LinkLabel()
        Me.PB10 = New System.Windows.Forms.PictureBox()
        Me.lnkcommAgent = New System.Windows.Forms.LinkLabel()
        Me.PB9 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkAnnx8a = New System.Windows.Forms.LinkLabel()
        Me.PB8 = New System.Windows.Forms.PictureBox()
        Me.lnkAnnexure8a = New System.Windows.Forms.LinkLabel()
        Me.PB7 = New System.Windows.Forms.PictureBox()
        Me.PB6 = New System.Windows.Forms.PictureBox()
        Me.PB5 = New System.Windows.Forms.PictureBox()
        Me.PB4 = New System.Windows.Forms.PictureBox()
        Me.PB2 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LinkAnnx7 = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx6 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lnkAnnexure7 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkAnnx5a = New System.Windows.Forms.LinkLabel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LinkAnnx5 = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LinkAnnx4 = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure6 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkAnnx2 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkAnnexure5a = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure5 = New System.Windows.Forms.LinkLabel()
        Me.LinkAnnx3 = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure2 = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure3 = New System.Windows.Forms.LinkLabel()
        Me.lnkAnnexure4 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtPan = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblRcptMsg = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.lblRcpt = New System.Windows.Forms.Label()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtXml = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.lblPwd = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CMBNew_DigiSign = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.lblIsValid = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCSC = New System.Windows.Forms.GroupBox()
        Me.txtRefNo = New System.Windows.Forms.TextBox()
        Me.txtVLEID = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBoxDealer = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CmbPendingDigiSign = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtUPwd = New System.Windows.Forms.TextBox()
        Me.GroupBoxFC = New System.Windows.Forms.GroupBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtFCUP_Pwd = New System.Windows.Forms.TextBox()
        Me.txtFCUP_UserId = New System.Windows.Forms.TextBox()
        Me.lnkFCUP_PrintReport = New System.Windows.Forms.LinkLabel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtURcpt = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtXMLFold = New System.Windows.Forms.TextBox()
        Me.txtmsg1 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBoxFCRPT = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtRptNFCpwd = New System.Windows.Forms.TextBox()
        Me.txtRptNFCID = New System.Windows.Forms.TextBox()
        Me.GroupBoxCSCRPT = New System.Windows.Forms.GroupBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnRptAck = New System.Windows.Forms.Button()
        Me.txtRptReceiptNo = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtDCPwd = New System.Windows.Forms.TextBox()
        Me.lblDCPwd = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txt_tindr = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lbl_validfrom = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbl_thumbprint = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lbl_validto = New System.Windows.Forms.Label()
        Me.lbl_issuer = New System.Windows.Forms.Label()
        Me.lbl_friendlyName = New System.Windows.Forms.Label()
        Me.btn_registerdc = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.OpenFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.ConnectStateView1 = New ConnectStateView()
        Me.ConnectQualityView1 = New ConnectQualityView()
        Me.TabControl1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox_FCRCDigitised.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PB22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBoxCSC.SuspendLayout()
        Me.GroupBoxDealer.SuspendLayout()
        Me.GroupBoxFC.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBoxFCRPT.SuspendLayout()
        Me.GroupBoxCSCRPT.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1, 35)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(980, 642)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.GroupBox8)
        Me.TabPage7.Controls.Add(Me.Label65)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(972, 616)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Temporary Receipt/Zero Return"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblFCRC_receiptNo)
        Me.GroupBox8.Controls.Add(Me.lnkFCRC_PrintRC)
        Me.GroupBox8.Controls.Add(Me.Button5)
        Me.GroupBox8.Controls.Add(Me.GroupBox12)
        Me.GroupBox8.Controls.Add(Me.GroupBox10)
        Me.GroupBox8.Location = New System.Drawing.Point(25, 53)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(919, 505)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        '
        'lblFCRC_receiptNo
        '
        Me.lblFCRC_receiptNo.AutoSize = True
        Me.lblFCRC_receiptNo.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFCRC_receiptNo.ForeColor = System.Drawing.Color.Red
        Me.lblFCRC_receiptNo.Location = New System.Drawing.Point(193, 311)
        Me.lblFCRC_receiptNo.Name = "lblFCRC_receiptNo"
        Me.lblFCRC_receiptNo.Size = New System.Drawing.Size(23, 17)
        Me.lblFCRC_receiptNo.TabIndex = 47
        Me.lblFCRC_receiptNo.Text = "..."
        Me.lblFCRC_receiptNo.Visible = False
        '
        'lnkFCRC_PrintRC
        '
        Me.lnkFCRC_PrintRC.AutoSize = True
        Me.lnkFCRC_PrintRC.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFCRC_PrintRC.Image = CType(resources.GetObject("lnkFCRC_PrintRC.Image"), System.Drawing.Image)
        Me.lnkFCRC_PrintRC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkFCRC_PrintRC.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkFCRC_PrintRC.Location = New System.Drawing.Point(584, 460)
        Me.lnkFCRC_PrintRC.Name = "lnkFCRC_PrintRC"
        Me.lnkFCRC_PrintRC.Size = New System.Drawing.Size(140, 25)
        Me.lnkFCRC_PrintRC.TabIndex = 46
        Me.lnkFCRC_PrintRC.TabStop = True
        Me.lnkFCRC_PrintRC.Text = "     Print Receipt"
        Me.lnkFCRC_PrintRC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkFCRC_PrintRC.UseCompatibleTextRendering = True
        Me.lnkFCRC_PrintRC.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Verdana", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Button5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(416, 451)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(149, 41)
        Me.Button5.TabIndex = 45
        Me.Button5.Text = "Submit"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox_FCRCDigitised)
        Me.GroupBox12.Controls.Add(Me.Label79)
        Me.GroupBox12.Controls.Add(Me.Label81)
        Me.GroupBox12.Controls.Add(Me.txtFCRC_ExpectedNoRec)
        Me.GroupBox12.Controls.Add(Me.Label76)
        Me.GroupBox12.Controls.Add(Me.FCRC_DatePicker)
        Me.GroupBox12.Controls.Add(Me.txtFCRC_FcPwd)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.txtFCRC_FcUserId)
        Me.GroupBox12.Controls.Add(Me.Label75)
        Me.GroupBox12.Location = New System.Drawing.Point(114, 325)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(691, 120)
        Me.GroupBox12.TabIndex = 44
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "FC Details"
        '
        'GroupBox_FCRCDigitised
        '
        Me.GroupBox_FCRCDigitised.Controls.Add(Me.FCRC_RBDigitisedYes)
        Me.GroupBox_FCRCDigitised.Controls.Add(Me.FCRC_RBDigitisedNo)
        Me.GroupBox_FCRCDigitised.Location = New System.Drawing.Point(357, 68)
        Me.GroupBox_FCRCDigitised.Name = "GroupBox_FCRCDigitised"
        Me.GroupBox_FCRCDigitised.Size = New System.Drawing.Size(121, 40)
        Me.GroupBox_FCRCDigitised.TabIndex = 56
        Me.GroupBox_FCRCDigitised.TabStop = False
        '
        'FCRC_RBDigitisedYes
        '
        Me.FCRC_RBDigitisedYes.AutoSize = True
        Me.FCRC_RBDigitisedYes.Checked = True
        Me.FCRC_RBDigitisedYes.Font = New System.Drawing.Font("Verdana", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FCRC_RBDigitisedYes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FCRC_RBDigitisedYes.Location = New System.Drawing.Point(9, 15)
        Me.FCRC_RBDigitisedYes.Name = "FCRC_RBDigitisedYes"
        Me.FCRC_RBDigitisedYes.Size = New System.Drawing.Size(53, 20)
        Me.FCRC_RBDigitisedYes.TabIndex = 54
        Me.FCRC_RBDigitisedYes.TabStop = True
        Me.FCRC_RBDigitisedYes.Text = "Yes"
        Me.FCRC_RBDigitisedYes.UseVisualStyleBackColor = True
        '
        'FCRC_RBDigitisedNo
        '
        Me.FCRC_RBDigitisedNo.AutoSize = True
        Me.FCRC_RBDigitisedNo.Font = New System.Drawing.Font("Verdana", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FCRC_RBDigitisedNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FCRC_RBDigitisedNo.Location = New System.Drawing.Point(67, 16)
        Me.FCRC_RBDigitisedNo.Name = "FCRC_RBDigitisedNo"
        Me.FCRC_RBDigitisedNo.Size = New System.Drawing.Size(45, 20)
        Me.FCRC_RBDigitisedNo.TabIndex = 53
        Me.FCRC_RBDigitisedNo.TabStop = True
        Me.FCRC_RBDigitisedNo.Text = "No"
        Me.FCRC_RBDigitisedNo.UseVisualStyleBackColor = True
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(212, 86)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(139, 13)
        Me.Label79.TabIndex = 55
        Me.Label79.Text = "Digitised By NSDL/FC :"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(346, 17)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(242, 13)
        Me.Label81.TabIndex = 51
        Me.Label81.Text = "Expected No. of Records to be Digitised :"
        '
        'txtFCRC_ExpectedNoRec
        '
        Me.txtFCRC_ExpectedNoRec.Location = New System.Drawing.Point(589, 14)
        Me.txtFCRC_ExpectedNoRec.Name = "txtFCRC_ExpectedNoRec"
        Me.txtFCRC_ExpectedNoRec.Size = New System.Drawing.Size(92, 21)
        Me.txtFCRC_ExpectedNoRec.TabIndex = 49
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(346, 48)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(174, 13)
        Me.Label76.TabIndex = 48
        Me.Label76.Text = "Expected Date of Uploading :"
        '
        'FCRC_DatePicker
        '
        Me.FCRC_DatePicker.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FCRC_DatePicker.Location = New System.Drawing.Point(523, 44)
        Me.FCRC_DatePicker.Name = "FCRC_DatePicker"
        Me.FCRC_DatePicker.Size = New System.Drawing.Size(160, 21)
        Me.FCRC_DatePicker.TabIndex = 47
        '
        'txtFCRC_FcPwd
        '
        Me.txtFCRC_FcPwd.Location = New System.Drawing.Point(137, 45)
        Me.txtFCRC_FcPwd.Name = "txtFCRC_FcPwd"
        Me.txtFCRC_FcPwd.Size = New System.Drawing.Size(180, 21)
        Me.txtFCRC_FcPwd.TabIndex = 46
        Me.txtFCRC_FcPwd.UseSystemPasswordChar = True
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(5, 48)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(125, 13)
        Me.Label72.TabIndex = 45
        Me.Label72.Text = "NSDL/FC Password :"
        '
        'txtFCRC_FcUserId
        '
        Me.txtFCRC_FcUserId.Location = New System.Drawing.Point(136, 14)
        Me.txtFCRC_FcUserId.Name = "txtFCRC_FcUserId"
        Me.txtFCRC_FcUserId.Size = New System.Drawing.Size(180, 21)
        Me.txtFCRC_FcUserId.TabIndex = 44
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(15, 17)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(115, 13)
        Me.Label75.TabIndex = 43
        Me.Label75.Text = "NSDL/FC User ID :"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox9)
        Me.GroupBox10.Controls.Add(Me.txtFCRC_Panno)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Controls.Add(Me.Label71)
        Me.GroupBox10.Controls.Add(Me.txtFCRC_Tinno)
        Me.GroupBox10.Controls.Add(Me.txtFCRC_challanamt)
        Me.GroupBox10.Controls.Add(Me.Label68)
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.Label69)
        Me.GroupBox10.Controls.Add(Me.FC_ComboAssYear)
        Me.GroupBox10.Location = New System.Drawing.Point(65, 20)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(784, 286)
        Me.GroupBox10.TabIndex = 43
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Dealer's Details"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.FC_ComboQuarter)
        Me.GroupBox9.Controls.Add(Me.FC_ComboMonth)
        Me.GroupBox9.Controls.Add(Me.FCRC_RBQuarter)
        Me.GroupBox9.Controls.Add(Me.FCRC_RBMonth)
        Me.GroupBox9.Controls.Add(Me.FCRC_RBYear)
        Me.GroupBox9.Location = New System.Drawing.Point(299, 83)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(329, 93)
        Me.GroupBox9.TabIndex = 31
        Me.GroupBox9.TabStop = False
        '
        'FC_ComboQuarter
        '
        Me.FC_ComboQuarter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FC_ComboQuarter.FormattingEnabled = True
        Me.FC_ComboQuarter.Items.AddRange(New Object() {"-- Select Quarter --", "I", "II", "III", "IV"})
        Me.FC_ComboQuarter.Location = New System.Drawing.Point(161, 57)
        Me.FC_ComboQuarter.Name = "FC_ComboQuarter"
        Me.FC_ComboQuarter.Size = New System.Drawing.Size(127, 21)
        Me.FC_ComboQuarter.TabIndex = 24
        '
        'FC_ComboMonth
        '
        Me.FC_ComboMonth.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FC_ComboMonth.FormattingEnabled = True
        Me.FC_ComboMonth.Items.AddRange(New Object() {"-- Select Month --", "April", "May", "June", "July", "August", "September", "October", "November", "December", "January", "Febuary", "March"})
        Me.FC_ComboMonth.Location = New System.Drawing.Point(21, 57)
        Me.FC_ComboMonth.Name = "FC_ComboMonth"
        Me.FC_ComboMonth.Size = New System.Drawing.Size(116, 21)
        Me.FC_ComboMonth.TabIndex = 23
        '
        'FCRC_RBQuarter
        '
        Me.FCRC_RBQuarter.AutoSize = True
        Me.FCRC_RBQuarter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FCRC_RBQuarter.Location = New System.Drawing.Point(161, 19)
        Me.FCRC_RBQuarter.Name = "FCRC_RBQuarter"
        Me.FCRC_RBQuarter.Size = New System.Drawing.Size(79, 17)
        Me.FCRC_RBQuarter.TabIndex = 2
        Me.FCRC_RBQuarter.Text = "Quarterly"
        Me.FCRC_RBQuarter.UseVisualStyleBackColor = True
        '
        'FCRC_RBMonth
        '
        Me.FCRC_RBMonth.AutoSize = True
        Me.FCRC_RBMonth.Location = New System.Drawing.Point(85, 19)
        Me.FCRC_RBMonth.Name = "FCRC_RBMonth"
        Me.FCRC_RBMonth.Size = New System.Drawing.Size(69, 17)
        Me.FCRC_RBMonth.TabIndex = 1
        Me.FCRC_RBMonth.Text = "Monthly"
        Me.FCRC_RBMonth.UseVisualStyleBackColor = True
        '
        'FCRC_RBYear
        '
        Me.FCRC_RBYear.AutoSize = True
        Me.FCRC_RBYear.Checked = True
        Me.FCRC_RBYear.Location = New System.Drawing.Point(6, 19)
        Me.FCRC_RBYear.Name = "FCRC_RBYear"
        Me.FCRC_RBYear.Size = New System.Drawing.Size(61, 17)
        Me.FCRC_RBYear.TabIndex = 0
        Me.FCRC_RBYear.TabStop = True
        Me.FCRC_RBYear.Text = "Yearly"
        Me.FCRC_RBYear.UseVisualStyleBackColor = True
        '
        'txtFCRC_Panno
        '
        Me.txtFCRC_Panno.Location = New System.Drawing.Point(301, 231)
        Me.txtFCRC_Panno.Name = "txtFCRC_Panno"
        Me.txtFCRC_Panno.Size = New System.Drawing.Size(123, 21)
        Me.txtFCRC_Panno.TabIndex = 42
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(167, 23)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(82, 13)
        Me.Label66.TabIndex = 26
        Me.Label66.Text = "Tin Number :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(161, 234)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(88, 13)
        Me.Label71.TabIndex = 41
        Me.Label71.Text = "PAN Number :"
        '
        'txtFCRC_Tinno
        '
        Me.txtFCRC_Tinno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFCRC_Tinno.Location = New System.Drawing.Point(296, 20)
        Me.txtFCRC_Tinno.MaxLength = 11
        Me.txtFCRC_Tinno.Name = "txtFCRC_Tinno"
        Me.txtFCRC_Tinno.Size = New System.Drawing.Size(213, 21)
        Me.txtFCRC_Tinno.TabIndex = 27
        '
        'txtFCRC_challanamt
        '
        Me.txtFCRC_challanamt.Location = New System.Drawing.Point(301, 200)
        Me.txtFCRC_challanamt.Name = "txtFCRC_challanamt"
        Me.txtFCRC_challanamt.Size = New System.Drawing.Size(123, 21)
        Me.txtFCRC_challanamt.TabIndex = 40
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(154, 53)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(95, 13)
        Me.Label68.TabIndex = 28
        Me.Label68.Text = "Financial Year :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(46, 92)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(203, 13)
        Me.Label67.TabIndex = 29
        Me.Label67.Text = "Return (Yearly/Quaterly/Monthly):"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(142, 203)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(107, 13)
        Me.Label69.TabIndex = 38
        Me.Label69.Text = "Challan Amount :"
        '
        'FC_ComboAssYear
        '
        Me.FC_ComboAssYear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FC_ComboAssYear.FormattingEnabled = True
        Me.FC_ComboAssYear.Location = New System.Drawing.Point(296, 50)
        Me.FC_ComboAssYear.Name = "FC_ComboAssYear"
        Me.FC_ComboAssYear.Size = New System.Drawing.Size(213, 21)
        Me.FC_ComboAssYear.TabIndex = 30
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(334, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(329, 18)
        Me.Label65.TabIndex = 16
        Me.Label65.Text = "Temporary Receipt/File Zero Return"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.lblerr)
        Me.TabPage1.Controls.Add(Me.LinkLabel1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(972, 616)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Validate Excel and Create ZIP"
        '
        'lblerr
        '
        Me.lblerr.BackColor = System.Drawing.Color.White
        Me.lblerr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblerr.ForeColor = System.Drawing.Color.Blue
        Me.lblerr.Location = New System.Drawing.Point(189, 50)
        Me.lblerr.Multiline = True
        Me.lblerr.Name = "lblerr"
        Me.lblerr.ReadOnly = True
        Me.lblerr.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.lblerr.Size = New System.Drawing.Size(580, 34)
        Me.lblerr.TabIndex = 94
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.Location = New System.Drawing.Point(695, 23)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(138, 13)
        Me.LinkLabel1.TabIndex = 62
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Select Excel File to ZIP"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(197, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(467, 21)
        Me.TextBox1.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(61, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 16)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Select File Name :"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PB22)
        Me.GroupBox3.Controls.Add(Me.Linkbranchdetail)
        Me.GroupBox3.Controls.Add(Me.lnkBranchDetail)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.PB21)
        Me.GroupBox3.Controls.Add(Me.Linkmain)
        Me.GroupBox3.Controls.Add(Me.LinkMainForm)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.PB20)
        Me.GroupBox3.Controls.Add(Me.LinkAnnxE)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexureE)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.PB16)
        Me.GroupBox3.Controls.Add(Me.PB15)
        Me.GroupBox3.Controls.Add(Me.PB14)
        Me.GroupBox3.Controls.Add(Me.PB13)
        Me.GroupBox3.Controls.Add(Me.PB12)
        Me.GroupBox3.Controls.Add(Me.LinkAnnxB)
        Me.GroupBox3.Controls.Add(Me.LinkAnnxA)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx8d)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx8c)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx8b)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexureB)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexureA)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure8d)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure8c)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure8b)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.LinkAnnxD)
        Me.GroupBox3.Controls.Add(Me.PB19)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexureD)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx1)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.LinkCommAgent)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure1)
        Me.GroupBox3.Controls.Add(Me.PB18)
        Me.GroupBox3.Controls.Add(Me.PB17)
        Me.GroupBox3.Controls.Add(Me.LinkAnnxC)
        Me.GroupBox3.Controls.Add(Me.PB11)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexureC)
        Me.GroupBox3.Controls.Add(Me.PB10)
        Me.GroupBox3.Controls.Add(Me.lnkcommAgent)
        Me.GroupBox3.Controls.Add(Me.PB9)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx8a)
        Me.GroupBox3.Controls.Add(Me.PB8)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure8a)
        Me.GroupBox3.Controls.Add(Me.PB7)
        Me.GroupBox3.Controls.Add(Me.PB6)
        Me.GroupBox3.Controls.Add(Me.PB5)
        Me.GroupBox3.Controls.Add(Me.PB4)
        Me.GroupBox3.Controls.Add(Me.PB2)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx7)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx6)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure7)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx5a)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx5)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx4)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure6)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx2)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure5a)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure5)
        Me.GroupBox3.Controls.Add(Me.LinkAnnx3)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure2)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure3)
        Me.GroupBox3.Controls.Add(Me.lnkAnnexure4)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(930, 614)
        Me.GroupBox3.TabIndex = 104
        Me.GroupBox3.TabStop = False
        '
        'PB22
        '
        Me.PB22.ErrorImage = CType(resources.GetObject("PB22.ErrorImage"), System.Drawing.Image)
        Me.PB22.Image = CType(resources.GetObject("PB22.Image"), System.Drawing.Image)
        Me.PB22.Location = New System.Drawing.Point(712, 589)
        Me.PB22.Name = "PB22"
        Me.PB22.Size = New System.Drawing.Size(25, 22)
        Me.PB22.TabIndex = 134
        Me.PB22.TabStop = False
        Me.PB22.Visible = False
        '
        'Linkbranchdetail
        '
        Me.Linkbranchdetail.AutoSize = True
        Me.Linkbranchdetail.Location = New System.Drawing.Point(619, 591)
        Me.Linkbranchdetail.Name = "Linkbranchdetail"
        Me.Linkbranchdetail.Size = New System.Drawing.Size(52, 13)
        Me.Linkbranchdetail.TabIndex = 133
        Me.Linkbranchdetail.TabStop = True
        Me.Linkbranchdetail.Text = "Pending"
        '
        'lnkBranchDetail
        '
        Me.lnkBranchDetail.AutoSize = True
        Me.lnkBranchDetail.Location = New System.Drawing.Point(451, 591)
        Me.lnkBranchDetail.Name = "lnkBranchDetail"
        Me.lnkBranchDetail.Size = New System.Drawing.Size(145, 13)
        Me.lnkBranchDetail.TabIndex = 132
        Me.lnkBranchDetail.TabStop = True
        Me.lnkBranchDetail.Text = "Validate and Create ZIP"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(155, 589)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(121, 16)
        Me.Label36.TabIndex = 131
        Me.Label36.Text = "20. Branch Detail"
        '
        'PB21
        '
        Me.PB21.ErrorImage = CType(resources.GetObject("PB21.ErrorImage"), System.Drawing.Image)
        Me.PB21.Image = CType(resources.GetObject("PB21.Image"), System.Drawing.Image)
        Me.PB21.Location = New System.Drawing.Point(712, 79)
        Me.PB21.Name = "PB21"
        Me.PB21.Size = New System.Drawing.Size(25, 23)
        Me.PB21.TabIndex = 130
        Me.PB21.TabStop = False
        Me.PB21.Visible = False
        '
        'Linkmain
        '
        Me.Linkmain.AutoSize = True
        Me.Linkmain.Location = New System.Drawing.Point(619, 82)
        Me.Linkmain.Name = "Linkmain"
        Me.Linkmain.Size = New System.Drawing.Size(52, 13)
        Me.Linkmain.TabIndex = 129
        Me.Linkmain.TabStop = True
        Me.Linkmain.Text = "Pending"
        '
        'LinkMainForm
        '
        Me.LinkMainForm.AutoSize = True
        Me.LinkMainForm.Location = New System.Drawing.Point(451, 82)
        Me.LinkMainForm.Name = "LinkMainForm"
        Me.LinkMainForm.Size = New System.Drawing.Size(145, 13)
        Me.LinkMainForm.TabIndex = 128
        Me.LinkMainForm.TabStop = True
        Me.LinkMainForm.Text = "Validate and Create ZIP"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(156, 79)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(93, 16)
        Me.Label35.TabIndex = 127
        Me.Label35.Text = "1. Main Form"
        '
        'PB20
        '
        Me.PB20.ErrorImage = CType(resources.GetObject("PB20.ErrorImage"), System.Drawing.Image)
        Me.PB20.Image = CType(resources.GetObject("PB20.Image"), System.Drawing.Image)
        Me.PB20.Location = New System.Drawing.Point(712, 565)
        Me.PB20.Name = "PB20"
        Me.PB20.Size = New System.Drawing.Size(25, 22)
        Me.PB20.TabIndex = 126
        Me.PB20.TabStop = False
        Me.PB20.Visible = False
        '
        'LinkAnnxE
        '
        Me.LinkAnnxE.AutoSize = True
        Me.LinkAnnxE.Location = New System.Drawing.Point(619, 541)
        Me.LinkAnnxE.Name = "LinkAnnxE"
        Me.LinkAnnxE.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnxE.TabIndex = 125
        Me.LinkAnnxE.TabStop = True
        Me.LinkAnnxE.Text = "Pending"
        '
        'lnkAnnexureE
        '
        Me.lnkAnnexureE.AutoSize = True
        Me.lnkAnnexureE.Location = New System.Drawing.Point(451, 541)
        Me.lnkAnnexureE.Name = "lnkAnnexureE"
        Me.lnkAnnexureE.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexureE.TabIndex = 124
        Me.lnkAnnexureE.TabStop = True
        Me.lnkAnnexureE.Text = "Validate and Create ZIP"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(153, 565)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(117, 16)
        Me.Label34.TabIndex = 123
        Me.Label34.Text = "19. Comm Agent"
        '
        'PB16
        '
        Me.PB16.ErrorImage = CType(resources.GetObject("PB16.ErrorImage"), System.Drawing.Image)
        Me.PB16.Image = CType(resources.GetObject("PB16.Image"), System.Drawing.Image)
        Me.PB16.Location = New System.Drawing.Point(712, 457)
        Me.PB16.Name = "PB16"
        Me.PB16.Size = New System.Drawing.Size(25, 23)
        Me.PB16.TabIndex = 122
        Me.PB16.TabStop = False
        Me.PB16.Visible = False
        '
        'PB15
        '
        Me.PB15.ErrorImage = CType(resources.GetObject("PB15.ErrorImage"), System.Drawing.Image)
        Me.PB15.Image = CType(resources.GetObject("PB15.Image"), System.Drawing.Image)
        Me.PB15.Location = New System.Drawing.Point(712, 430)
        Me.PB15.Name = "PB15"
        Me.PB15.Size = New System.Drawing.Size(25, 23)
        Me.PB15.TabIndex = 121
        Me.PB15.TabStop = False
        Me.PB15.Visible = False
        '
        'PB14
        '
        Me.PB14.ErrorImage = CType(resources.GetObject("PB14.ErrorImage"), System.Drawing.Image)
        Me.PB14.Image = CType(resources.GetObject("PB14.Image"), System.Drawing.Image)
        Me.PB14.Location = New System.Drawing.Point(712, 403)
        Me.PB14.Name = "PB14"
        Me.PB14.Size = New System.Drawing.Size(25, 23)
        Me.PB14.TabIndex = 120
        Me.PB14.TabStop = False
        Me.PB14.Visible = False
        '
        'PB13
        '
        Me.PB13.ErrorImage = CType(resources.GetObject("PB13.ErrorImage"), System.Drawing.Image)
        Me.PB13.Image = CType(resources.GetObject("PB13.Image"), System.Drawing.Image)
        Me.PB13.Location = New System.Drawing.Point(712, 376)
        Me.PB13.Name = "PB13"
        Me.PB13.Size = New System.Drawing.Size(25, 23)
        Me.PB13.TabIndex = 119
        Me.PB13.TabStop = False
        Me.PB13.Visible = False
        '
        'PB12
        '
        Me.PB12.ErrorImage = CType(resources.GetObject("PB12.ErrorImage"), System.Drawing.Image)
        Me.PB12.Image = CType(resources.GetObject("PB12.Image"), System.Drawing.Image)
        Me.PB12.Location = New System.Drawing.Point(712, 349)
        Me.PB12.Name = "PB12"
        Me.PB12.Size = New System.Drawing.Size(25, 23)
        Me.PB12.TabIndex = 118
        Me.PB12.TabStop = False
        Me.PB12.Visible = False
        '
        'LinkAnnxB
        '
        Me.LinkAnnxB.AutoSize = True
        Me.LinkAnnxB.Location = New System.Drawing.Point(619, 460)
        Me.LinkAnnxB.Name = "LinkAnnxB"
        Me.LinkAnnxB.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnxB.TabIndex = 117
        Me.LinkAnnxB.TabStop = True
        Me.LinkAnnxB.Text = "Pending"
        '
        'LinkAnnxA
        '
        Me.LinkAnnxA.AutoSize = True
        Me.LinkAnnxA.Location = New System.Drawing.Point(619, 433)
        Me.LinkAnnxA.Name = "LinkAnnxA"
        Me.LinkAnnxA.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnxA.TabIndex = 116
        Me.LinkAnnxA.TabStop = True
        Me.LinkAnnxA.Text = "Pending"
        '
        'LinkAnnx8d
        '
        Me.LinkAnnx8d.AutoSize = True
        Me.LinkAnnx8d.Location = New System.Drawing.Point(619, 406)
        Me.LinkAnnx8d.Name = "LinkAnnx8d"
        Me.LinkAnnx8d.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx8d.TabIndex = 115
        Me.LinkAnnx8d.TabStop = True
        Me.LinkAnnx8d.Text = "Pending"
        '
        'LinkAnnx8c
        '
        Me.LinkAnnx8c.AutoSize = True
        Me.LinkAnnx8c.Location = New System.Drawing.Point(619, 379)
        Me.LinkAnnx8c.Name = "LinkAnnx8c"
        Me.LinkAnnx8c.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx8c.TabIndex = 114
        Me.LinkAnnx8c.TabStop = True
        Me.LinkAnnx8c.Text = "Pending"
        '
        'LinkAnnx8b
        '
        Me.LinkAnnx8b.AutoSize = True
        Me.LinkAnnx8b.Location = New System.Drawing.Point(619, 352)
        Me.LinkAnnx8b.Name = "LinkAnnx8b"
        Me.LinkAnnx8b.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx8b.TabIndex = 113
        Me.LinkAnnx8b.TabStop = True
        Me.LinkAnnx8b.Text = "Pending"
        '
        'lnkAnnexureB
        '
        Me.lnkAnnexureB.AutoSize = True
        Me.lnkAnnexureB.Location = New System.Drawing.Point(451, 460)
        Me.lnkAnnexureB.Name = "lnkAnnexureB"
        Me.lnkAnnexureB.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexureB.TabIndex = 112
        Me.lnkAnnexureB.TabStop = True
        Me.lnkAnnexureB.Text = "Validate and Create ZIP"
        '
        'lnkAnnexureA
        '
        Me.lnkAnnexureA.AutoSize = True
        Me.lnkAnnexureA.Location = New System.Drawing.Point(451, 433)
        Me.lnkAnnexureA.Name = "lnkAnnexureA"
        Me.lnkAnnexureA.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexureA.TabIndex = 111
        Me.lnkAnnexureA.TabStop = True
        Me.lnkAnnexureA.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure8d
        '
        Me.lnkAnnexure8d.AutoSize = True
        Me.lnkAnnexure8d.Location = New System.Drawing.Point(451, 406)
        Me.lnkAnnexure8d.Name = "lnkAnnexure8d"
        Me.lnkAnnexure8d.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure8d.TabIndex = 110
        Me.lnkAnnexure8d.TabStop = True
        Me.lnkAnnexure8d.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure8c
        '
        Me.lnkAnnexure8c.AutoSize = True
        Me.lnkAnnexure8c.Location = New System.Drawing.Point(451, 379)
        Me.lnkAnnexure8c.Name = "lnkAnnexure8c"
        Me.lnkAnnexure8c.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure8c.TabIndex = 109
        Me.lnkAnnexure8c.TabStop = True
        Me.lnkAnnexure8c.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure8b
        '
        Me.lnkAnnexure8b.AutoSize = True
        Me.lnkAnnexure8b.Location = New System.Drawing.Point(451, 352)
        Me.lnkAnnexure8b.Name = "lnkAnnexure8b"
        Me.lnkAnnexure8b.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure8b.TabIndex = 108
        Me.lnkAnnexure8b.TabStop = True
        Me.lnkAnnexure8b.Text = "Validate and Create ZIP"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(153, 430)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(121, 16)
        Me.Label33.TabIndex = 107
        Me.Label33.Text = "14. Annexure - A"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(153, 457)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 16)
        Me.Label30.TabIndex = 95
        Me.Label30.Text = "15. Annexure - B"
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.proceedarrow
        Me.Button1.Location = New System.Drawing.Point(766, 536)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 63)
        Me.Button1.TabIndex = 93
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(153, 484)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(121, 16)
        Me.Label31.TabIndex = 98
        Me.Label31.Text = "16. Annexure - C"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(153, 403)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 16)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "13. Annexure 8d"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(156, 376)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(116, 16)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "12. Annexure 8c"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(156, 241)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "7. Annexure 5a"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(153, 511)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(121, 16)
        Me.Label32.TabIndex = 101
        Me.Label32.Text = "17. Annexure - D"
        '
        'LinkAnnxD
        '
        Me.LinkAnnxD.AutoSize = True
        Me.LinkAnnxD.Location = New System.Drawing.Point(619, 514)
        Me.LinkAnnxD.Name = "LinkAnnxD"
        Me.LinkAnnxD.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnxD.TabIndex = 103
        Me.LinkAnnxD.TabStop = True
        Me.LinkAnnxD.Text = "Pending"
        '
        'PB19
        '
        Me.PB19.ErrorImage = CType(resources.GetObject("PB19.ErrorImage"), System.Drawing.Image)
        Me.PB19.Image = CType(resources.GetObject("PB19.Image"), System.Drawing.Image)
        Me.PB19.Location = New System.Drawing.Point(712, 538)
        Me.PB19.Name = "PB19"
        Me.PB19.Size = New System.Drawing.Size(25, 25)
        Me.PB19.TabIndex = 15
        Me.PB19.TabStop = False
        Me.PB19.Visible = False
        '
        'lnkAnnexureD
        '
        Me.lnkAnnexureD.AutoSize = True
        Me.lnkAnnexureD.Location = New System.Drawing.Point(451, 514)
        Me.lnkAnnexureD.Name = "lnkAnnexureD"
        Me.lnkAnnexureD.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexureD.TabIndex = 102
        Me.lnkAnnexureD.TabStop = True
        Me.lnkAnnexureD.Text = "Validate and Create ZIP"
        '
        'LinkAnnx1
        '
        Me.LinkAnnx1.AutoSize = True
        Me.LinkAnnx1.Location = New System.Drawing.Point(619, 109)
        Me.LinkAnnx1.Name = "LinkAnnx1"
        Me.LinkAnnx1.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx1.TabIndex = 81
        Me.LinkAnnx1.TabStop = True
        Me.LinkAnnx1.Text = "Pending"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(156, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "2. Annexure 1"
        '
        'LinkCommAgent
        '
        Me.LinkCommAgent.AutoSize = True
        Me.LinkCommAgent.Location = New System.Drawing.Point(619, 566)
        Me.LinkCommAgent.Name = "LinkCommAgent"
        Me.LinkCommAgent.Size = New System.Drawing.Size(52, 13)
        Me.LinkCommAgent.TabIndex = 90
        Me.LinkCommAgent.TabStop = True
        Me.LinkCommAgent.Text = "Pending"
        '
        'lnkAnnexure1
        '
        Me.lnkAnnexure1.AutoSize = True
        Me.lnkAnnexure1.Location = New System.Drawing.Point(451, 109)
        Me.lnkAnnexure1.Name = "lnkAnnexure1"
        Me.lnkAnnexure1.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure1.TabIndex = 72
        Me.lnkAnnexure1.TabStop = True
        Me.lnkAnnexure1.Text = "Validate and Create ZIP"
        '
        'PB18
        '
        Me.PB18.ErrorImage = CType(resources.GetObject("PB18.ErrorImage"), System.Drawing.Image)
        Me.PB18.Image = CType(resources.GetObject("PB18.Image"), System.Drawing.Image)
        Me.PB18.Location = New System.Drawing.Point(712, 511)
        Me.PB18.Name = "PB18"
        Me.PB18.Size = New System.Drawing.Size(25, 25)
        Me.PB18.TabIndex = 14
        Me.PB18.TabStop = False
        Me.PB18.Visible = False
        '
        'PB17
        '
        Me.PB17.ErrorImage = CType(resources.GetObject("PB17.ErrorImage"), System.Drawing.Image)
        Me.PB17.Image = CType(resources.GetObject("PB17.Image"), System.Drawing.Image)
        Me.PB17.Location = New System.Drawing.Point(712, 484)
        Me.PB17.Name = "PB17"
        Me.PB17.Size = New System.Drawing.Size(25, 23)
        Me.PB17.TabIndex = 13
        Me.PB17.TabStop = False
        Me.PB17.Visible = False
        '
        'LinkAnnxC
        '
        Me.LinkAnnxC.AutoSize = True
        Me.LinkAnnxC.Location = New System.Drawing.Point(619, 487)
        Me.LinkAnnxC.Name = "LinkAnnxC"
        Me.LinkAnnxC.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnxC.TabIndex = 100
        Me.LinkAnnxC.TabStop = True
        Me.LinkAnnxC.Text = "Pending"
        '
        'PB11
        '
        Me.PB11.ErrorImage = CType(resources.GetObject("PB11.ErrorImage"), System.Drawing.Image)
        Me.PB11.Image = CType(resources.GetObject("PB11.Image"), System.Drawing.Image)
        Me.PB11.Location = New System.Drawing.Point(712, 322)
        Me.PB11.Name = "PB11"
        Me.PB11.Size = New System.Drawing.Size(25, 23)
        Me.PB11.TabIndex = 12
        Me.PB11.TabStop = False
        Me.PB11.Visible = False
        '
        'lnkAnnexureC
        '
        Me.lnkAnnexureC.AutoSize = True
        Me.lnkAnnexureC.Location = New System.Drawing.Point(451, 487)
        Me.lnkAnnexureC.Name = "lnkAnnexureC"
        Me.lnkAnnexureC.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexureC.TabIndex = 99
        Me.lnkAnnexureC.TabStop = True
        Me.lnkAnnexureC.Text = "Validate and Create ZIP"
        '
        'PB10
        '
        Me.PB10.ErrorImage = CType(resources.GetObject("PB10.ErrorImage"), System.Drawing.Image)
        Me.PB10.Image = CType(resources.GetObject("PB10.Image"), System.Drawing.Image)
        Me.PB10.Location = New System.Drawing.Point(712, 295)
        Me.PB10.Name = "PB10"
        Me.PB10.Size = New System.Drawing.Size(25, 23)
        Me.PB10.TabIndex = 11
        Me.PB10.TabStop = False
        Me.PB10.Visible = False
        '
        'lnkcommAgent
        '
        Me.lnkcommAgent.AutoSize = True
        Me.lnkcommAgent.Location = New System.Drawing.Point(451, 566)
        Me.lnkcommAgent.Name = "lnkcommAgent"
        Me.lnkcommAgent.Size = New System.Drawing.Size(145, 13)
        Me.lnkcommAgent.TabIndex = 64
        Me.lnkcommAgent.TabStop = True
        Me.lnkcommAgent.Text = "Validate and Create ZIP"
        '
        'PB9
        '
        Me.PB9.ErrorImage = CType(resources.GetObject("PB9.ErrorImage"), System.Drawing.Image)
        Me.PB9.Image = CType(resources.GetObject("PB9.Image"), System.Drawing.Image)
        Me.PB9.Location = New System.Drawing.Point(712, 268)
        Me.PB9.Name = "PB9"
        Me.PB9.Size = New System.Drawing.Size(25, 23)
        Me.PB9.TabIndex = 10
        Me.PB9.TabStop = False
        Me.PB9.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(153, 538)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "18. Annexure - E"
        '
        'LinkAnnx8a
        '
        Me.LinkAnnx8a.AutoSize = True
        Me.LinkAnnx8a.Location = New System.Drawing.Point(619, 325)
        Me.LinkAnnx8a.Name = "LinkAnnx8a"
        Me.LinkAnnx8a.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx8a.TabIndex = 97
        Me.LinkAnnx8a.TabStop = True
        Me.LinkAnnx8a.Text = "Pending"
        '
        'PB8
        '
        Me.PB8.ErrorImage = CType(resources.GetObject("PB8.ErrorImage"), System.Drawing.Image)
        Me.PB8.Image = CType(resources.GetObject("PB8.Image"), System.Drawing.Image)
        Me.PB8.Location = New System.Drawing.Point(712, 241)
        Me.PB8.Name = "PB8"
        Me.PB8.Size = New System.Drawing.Size(25, 23)
        Me.PB8.TabIndex = 9
        Me.PB8.TabStop = False
        Me.PB8.Visible = False
        '
        'lnkAnnexure8a
        '
        Me.lnkAnnexure8a.AutoSize = True
        Me.lnkAnnexure8a.Location = New System.Drawing.Point(451, 325)
        Me.lnkAnnexure8a.Name = "lnkAnnexure8a"
        Me.lnkAnnexure8a.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure8a.TabIndex = 96
        Me.lnkAnnexure8a.TabStop = True
        Me.lnkAnnexure8a.Text = "Validate and Create ZIP"
        '
        'PB7
        '
        Me.PB7.ErrorImage = CType(resources.GetObject("PB7.ErrorImage"), System.Drawing.Image)
        Me.PB7.Image = CType(resources.GetObject("PB7.Image"), System.Drawing.Image)
        Me.PB7.Location = New System.Drawing.Point(712, 214)
        Me.PB7.Name = "PB7"
        Me.PB7.Size = New System.Drawing.Size(25, 23)
        Me.PB7.TabIndex = 8
        Me.PB7.TabStop = False
        Me.PB7.Visible = False
        '
        'PB6
        '
        Me.PB6.ErrorImage = CType(resources.GetObject("PB6.ErrorImage"), System.Drawing.Image)
        Me.PB6.Image = CType(resources.GetObject("PB6.Image"), System.Drawing.Image)
        Me.PB6.Location = New System.Drawing.Point(712, 187)
        Me.PB6.Name = "PB6"
        Me.PB6.Size = New System.Drawing.Size(25, 23)
        Me.PB6.TabIndex = 7
        Me.PB6.TabStop = False
        Me.PB6.Visible = False
        '
        'PB5
        '
        Me.PB5.ErrorImage = CType(resources.GetObject("PB5.ErrorImage"), System.Drawing.Image)
        Me.PB5.Image = CType(resources.GetObject("PB5.Image"), System.Drawing.Image)
        Me.PB5.Location = New System.Drawing.Point(712, 160)
        Me.PB5.Name = "PB5"
        Me.PB5.Size = New System.Drawing.Size(25, 23)
        Me.PB5.TabIndex = 6
        Me.PB5.TabStop = False
        Me.PB5.Visible = False
        '
        'PB4
        '
        Me.PB4.ErrorImage = CType(resources.GetObject("PB4.ErrorImage"), System.Drawing.Image)
        Me.PB4.Image = CType(resources.GetObject("PB4.Image"), System.Drawing.Image)
        Me.PB4.Location = New System.Drawing.Point(712, 133)
        Me.PB4.Name = "PB4"
        Me.PB4.Size = New System.Drawing.Size(25, 23)
        Me.PB4.TabIndex = 5
        Me.PB4.TabStop = False
        Me.PB4.Visible = False
        '
        'PB2
        '
        Me.PB2.ErrorImage = CType(resources.GetObject("PB2.ErrorImage"), System.Drawing.Image)
        Me.PB2.Image = CType(resources.GetObject("PB2.Image"), System.Drawing.Image)
        Me.PB2.Location = New System.Drawing.Point(712, 106)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(25, 23)
        Me.PB2.TabIndex = 2
        Me.PB2.TabStop = False
        Me.PB2.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(156, 349)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 16)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "11. Annexure 8b"
        '
        'LinkAnnx7
        '
        Me.LinkAnnx7.AutoSize = True
        Me.LinkAnnx7.Location = New System.Drawing.Point(619, 298)
        Me.LinkAnnx7.Name = "LinkAnnx7"
        Me.LinkAnnx7.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx7.TabIndex = 89
        Me.LinkAnnx7.TabStop = True
        Me.LinkAnnx7.Text = "Pending"
        '
        'LinkAnnx6
        '
        Me.LinkAnnx6.AutoSize = True
        Me.LinkAnnx6.Location = New System.Drawing.Point(619, 271)
        Me.LinkAnnx6.Name = "LinkAnnx6"
        Me.LinkAnnx6.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx6.TabIndex = 88
        Me.LinkAnnx6.TabStop = True
        Me.LinkAnnx6.Text = "Pending"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(646, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lnkAnnexure7
        '
        Me.lnkAnnexure7.AutoSize = True
        Me.lnkAnnexure7.Location = New System.Drawing.Point(451, 298)
        Me.lnkAnnexure7.Name = "lnkAnnexure7"
        Me.lnkAnnexure7.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure7.TabIndex = 77
        Me.lnkAnnexure7.TabStop = True
        Me.lnkAnnexure7.Text = "Validate and Create ZIP"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(156, 322)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 16)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "10. Annexure 8a"
        '
        'LinkAnnx5a
        '
        Me.LinkAnnx5a.AutoSize = True
        Me.LinkAnnx5a.Location = New System.Drawing.Point(619, 244)
        Me.LinkAnnx5a.Name = "LinkAnnx5a"
        Me.LinkAnnx5a.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx5a.TabIndex = 87
        Me.LinkAnnx5a.TabStop = True
        Me.LinkAnnx5a.Text = "Pending"
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(23, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(885, 41)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        '
        'LinkAnnx5
        '
        Me.LinkAnnx5.AutoSize = True
        Me.LinkAnnx5.Location = New System.Drawing.Point(619, 217)
        Me.LinkAnnx5.Name = "LinkAnnx5"
        Me.LinkAnnx5.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx5.TabIndex = 86
        Me.LinkAnnx5.TabStop = True
        Me.LinkAnnx5.Text = "Pending"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(156, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "4. Annexure 3"
        '
        'LinkAnnx4
        '
        Me.LinkAnnx4.AutoSize = True
        Me.LinkAnnx4.Location = New System.Drawing.Point(619, 190)
        Me.LinkAnnx4.Name = "LinkAnnx4"
        Me.LinkAnnx4.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx4.TabIndex = 85
        Me.LinkAnnx4.TabStop = True
        Me.LinkAnnx4.Text = "Pending"
        '
        'lnkAnnexure6
        '
        Me.lnkAnnexure6.AutoSize = True
        Me.lnkAnnexure6.Location = New System.Drawing.Point(451, 271)
        Me.lnkAnnexure6.Name = "lnkAnnexure6"
        Me.lnkAnnexure6.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure6.TabIndex = 65
        Me.lnkAnnexure6.TabStop = True
        Me.lnkAnnexure6.Text = "Validate and Create ZIP"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(156, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "5. Annexure 4"
        '
        'LinkAnnx2
        '
        Me.LinkAnnx2.AutoSize = True
        Me.LinkAnnx2.Location = New System.Drawing.Point(619, 136)
        Me.LinkAnnx2.Name = "LinkAnnx2"
        Me.LinkAnnx2.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx2.TabIndex = 84
        Me.LinkAnnx2.TabStop = True
        Me.LinkAnnx2.Text = "Pending"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(156, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "6. Annexure 5"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(156, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 75
        Me.Label13.Text = "3. Annexure 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(156, 295)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "9. Annexure 7"
        '
        'lnkAnnexure5a
        '
        Me.lnkAnnexure5a.AutoSize = True
        Me.lnkAnnexure5a.Location = New System.Drawing.Point(451, 244)
        Me.lnkAnnexure5a.Name = "lnkAnnexure5a"
        Me.lnkAnnexure5a.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure5a.TabIndex = 66
        Me.lnkAnnexure5a.TabStop = True
        Me.lnkAnnexure5a.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure5
        '
        Me.lnkAnnexure5.AutoSize = True
        Me.lnkAnnexure5.Location = New System.Drawing.Point(451, 217)
        Me.lnkAnnexure5.Name = "lnkAnnexure5"
        Me.lnkAnnexure5.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure5.TabIndex = 67
        Me.lnkAnnexure5.TabStop = True
        Me.lnkAnnexure5.Text = "Validate and Create ZIP"
        '
        'LinkAnnx3
        '
        Me.LinkAnnx3.AutoSize = True
        Me.LinkAnnx3.Location = New System.Drawing.Point(619, 163)
        Me.LinkAnnx3.Name = "LinkAnnx3"
        Me.LinkAnnx3.Size = New System.Drawing.Size(52, 13)
        Me.LinkAnnx3.TabIndex = 79
        Me.LinkAnnx3.TabStop = True
        Me.LinkAnnx3.Text = "Pending"
        '
        'lnkAnnexure2
        '
        Me.lnkAnnexure2.AutoSize = True
        Me.lnkAnnexure2.Location = New System.Drawing.Point(451, 136)
        Me.lnkAnnexure2.Name = "lnkAnnexure2"
        Me.lnkAnnexure2.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure2.TabIndex = 70
        Me.lnkAnnexure2.TabStop = True
        Me.lnkAnnexure2.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure3
        '
        Me.lnkAnnexure3.AutoSize = True
        Me.lnkAnnexure3.Location = New System.Drawing.Point(451, 163)
        Me.lnkAnnexure3.Name = "lnkAnnexure3"
        Me.lnkAnnexure3.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure3.TabIndex = 69
        Me.lnkAnnexure3.TabStop = True
        Me.lnkAnnexure3.Text = "Validate and Create ZIP"
        '
        'lnkAnnexure4
        '
        Me.lnkAnnexure4.AutoSize = True
        Me.lnkAnnexure4.Location = New System.Drawing.Point(451, 190)
        Me.lnkAnnexure4.Name = "lnkAnnexure4"
        Me.lnkAnnexure4.Size = New System.Drawing.Size(145, 13)
        Me.lnkAnnexure4.TabIndex = 68
        Me.lnkAnnexure4.TabStop = True
        Me.lnkAnnexure4.Text = "Validate and Create ZIP"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(156, 268)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "8. Annexure 6"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.txtPan)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.lblmsg)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.lblRcptMsg)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.lblRcpt)
        Me.TabPage2.Controls.Add(Me.btnUpload)
        Me.TabPage2.Controls.Add(Me.btnBrowse)
        Me.TabPage2.Controls.Add(Me.txtXml)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtPwd)
        Me.TabPage2.Controls.Add(Me.lblPwd)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(972, 616)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Upload ZIP File / File e-Return"
        '
        'txtPan
        '
        Me.txtPan.Location = New System.Drawing.Point(462, 150)
        Me.txtPan.MaxLength = 10
        Me.txtPan.Name = "txtPan"
        Me.txtPan.Size = New System.Drawing.Size(127, 21)
        Me.txtPan.TabIndex = 20
        Me.txtPan.UseSystemPasswordChar = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(167, 153)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(279, 17)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "Please enter PAN Number of the Firm :"
        '
        'lblmsg
        '
        Me.lblmsg.AutoSize = True
        Me.lblmsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblmsg.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsg.ForeColor = System.Drawing.Color.White
        Me.lblmsg.Location = New System.Drawing.Point(195, 302)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(0, 14)
        Me.lblmsg.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(174, 376)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(52, 15)
        Me.Label28.TabIndex = 17
        Me.Label28.Text = "Message"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRcptMsg
        '
        Me.lblRcptMsg.BackColor = System.Drawing.Color.White
        Me.lblRcptMsg.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRcptMsg.ForeColor = System.Drawing.Color.Black
        Me.lblRcptMsg.Location = New System.Drawing.Point(148, 394)
        Me.lblRcptMsg.Multiline = True
        Me.lblRcptMsg.Name = "lblRcptMsg"
        Me.lblRcptMsg.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.lblRcptMsg.Size = New System.Drawing.Size(706, 72)
        Me.lblRcptMsg.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(257, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(433, 18)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Upload Files to File Consolidated Return Form-52"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(56, 478)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 14)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Please Note : -"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(37, 489)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(896, 13)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "_______________________________________________________________________________________________________________________________"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(460, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(335, 12)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "(The Password that you put while Online Filing of e-Return)"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(59, 511)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(773, 43)
        Me.TextBox2.TabIndex = 11
        Me.TextBox2.Text = "You may upload a new return using this option.A New Token Number/Receipt Number w" & _
            "ill be generated in this option." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblRcpt
        '
        Me.lblRcpt.AutoSize = True
        Me.lblRcpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRcpt.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRcpt.ForeColor = System.Drawing.Color.White
        Me.lblRcpt.Location = New System.Drawing.Point(642, 302)
        Me.lblRcpt.Name = "lblRcpt"
        Me.lblRcpt.Size = New System.Drawing.Size(0, 14)
        Me.lblRcpt.TabIndex = 8
        '
        'btnUpload
        '
        Me.btnUpload.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUpload.Font = New System.Drawing.Font("Verdana", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.btnUpload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnUpload.Image = CType(resources.GetObject("btnUpload.Image"), System.Drawing.Image)
        Me.btnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUpload.Location = New System.Drawing.Point(523, 319)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(143, 47)
        Me.btnUpload.TabIndex = 7
        Me.btnUpload.Text = "Upload Files"
        Me.btnUpload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpload.UseVisualStyleBackColor = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Image = CType(resources.GetObject("btnBrowse.Image"), System.Drawing.Image)
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnBrowse.Location = New System.Drawing.Point(598, 207)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(101, 25)
        Me.btnBrowse.TabIndex = 5
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtXml
        '
        Me.txtXml.Location = New System.Drawing.Point(379, 209)
        Me.txtXml.Name = "txtXml"
        Me.txtXml.Size = New System.Drawing.Size(210, 21)
        Me.txtXml.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(167, 209)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(123, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Select XML folder "
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(462, 113)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.Size = New System.Drawing.Size(127, 21)
        Me.txtPwd.TabIndex = 1
        Me.txtPwd.UseSystemPasswordChar = True
        '
        'lblPwd
        '
        Me.lblPwd.AutoSize = True
        Me.lblPwd.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPwd.Location = New System.Drawing.Point(167, 113)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(281, 17)
        Me.lblPwd.TabIndex = 0
        Me.lblPwd.Text = "Please enter your e-Return Password :"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.CMBNew_DigiSign)
        Me.GroupBox6.Controls.Add(Me.CheckBox1)
        Me.GroupBox6.Controls.Add(Me.PictureBox2)
        Me.GroupBox6.Location = New System.Drawing.Point(28, 46)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(916, 517)
        Me.GroupBox6.TabIndex = 90
        Me.GroupBox6.TabStop = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(139, 218)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(160, 13)
        Me.Label50.TabIndex = 25
        Me.Label50.Text = "Select Digital Signature"
        '
        'CMBNew_DigiSign
        '
        Me.CMBNew_DigiSign.FormattingEnabled = True
        Me.CMBNew_DigiSign.Location = New System.Drawing.Point(351, 218)
        Me.CMBNew_DigiSign.Name = "CMBNew_DigiSign"
        Me.CMBNew_DigiSign.Size = New System.Drawing.Size(210, 21)
        Me.CMBNew_DigiSign.TabIndex = 24
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(573, 222)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(159, 17)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "Digitally Sign Return"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(121, 327)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(25, 22)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.lblIsValid)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(972, 616)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Upload Files on Existing Receipt Number"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(208, 385)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 15)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Message"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(53, 501)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(102, 15)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "Please Note : -"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(223, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(514, 18)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Upload Pending Files  to File Consolidated Return Form-52"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(95, 527)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(731, 25)
        Me.TextBox3.TabIndex = 12
        Me.TextBox3.Text = "Using This option,you may upload the files which has not been uploaded earlier du" & _
            "e to any reason." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblIsValid
        '
        Me.lblIsValid.AutoSize = True
        Me.lblIsValid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIsValid.Location = New System.Drawing.Point(878, 548)
        Me.lblIsValid.Name = "lblIsValid"
        Me.lblIsValid.Size = New System.Drawing.Size(51, 13)
        Me.lblIsValid.TabIndex = 11
        Me.lblIsValid.Text = "Label20"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.GroupBoxCSC)
        Me.GroupBox13.Controls.Add(Me.GroupBoxDealer)
        Me.GroupBox13.Controls.Add(Me.GroupBoxFC)
        Me.GroupBox13.Controls.Add(Me.lnkFCUP_PrintReport)
        Me.GroupBox13.Controls.Add(Me.Label25)
        Me.GroupBox13.Controls.Add(Me.PictureBox3)
        Me.GroupBox13.Controls.Add(Me.txtURcpt)
        Me.GroupBox13.Controls.Add(Me.Button3)
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Controls.Add(Me.Button4)
        Me.GroupBox13.Controls.Add(Me.txtXMLFold)
        Me.GroupBox13.Controls.Add(Me.txtmsg1)
        Me.GroupBox13.Controls.Add(Me.Label19)
        Me.GroupBox13.Location = New System.Drawing.Point(39, 52)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(901, 517)
        Me.GroupBox13.TabIndex = 30
        Me.GroupBox13.TabStop = False
        '
        'GroupBoxCSC
        '
        Me.GroupBoxCSC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBoxCSC.Controls.Add(Me.txtRefNo)
        Me.GroupBoxCSC.Controls.Add(Me.txtVLEID)
        Me.GroupBoxCSC.Controls.Add(Me.Label57)
        Me.GroupBoxCSC.Controls.Add(Me.Label56)
        Me.GroupBoxCSC.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCSC.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxCSC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBoxCSC.Location = New System.Drawing.Point(129, 93)
        Me.GroupBoxCSC.Name = "GroupBoxCSC"
        Me.GroupBoxCSC.Size = New System.Drawing.Size(679, 83)
        Me.GroupBoxCSC.TabIndex = 26
        Me.GroupBoxCSC.TabStop = False
        '
        'txtRefNo
        '
        Me.txtRefNo.Location = New System.Drawing.Point(476, 27)
        Me.txtRefNo.Name = "txtRefNo"
        Me.txtRefNo.Size = New System.Drawing.Size(132, 19)
        Me.txtRefNo.TabIndex = 29
        '
        'txtVLEID
        '
        Me.txtVLEID.Location = New System.Drawing.Point(143, 28)
        Me.txtVLEID.Name = "txtVLEID"
        Me.txtVLEID.Size = New System.Drawing.Size(132, 19)
        Me.txtVLEID.TabIndex = 27
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(287, 32)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(178, 14)
        Me.Label57.TabIndex = 28
        Me.Label57.Text = "Enter Reference Number :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(37, 29)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 14)
        Me.Label56.TabIndex = 27
        Me.Label56.Text = "Enter VLE ID :"
        '
        'GroupBoxDealer
        '
        Me.GroupBoxDealer.Controls.Add(Me.CheckBox2)
        Me.GroupBoxDealer.Controls.Add(Me.CmbPendingDigiSign)
        Me.GroupBoxDealer.Controls.Add(Me.Label17)
        Me.GroupBoxDealer.Controls.Add(Me.txtUPwd)
        Me.GroupBoxDealer.Location = New System.Drawing.Point(123, 0)
        Me.GroupBoxDealer.Name = "GroupBoxDealer"
        Me.GroupBoxDealer.Size = New System.Drawing.Size(738, 87)
        Me.GroupBoxDealer.TabIndex = 27
        Me.GroupBoxDealer.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(552, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(159, 17)
        Me.CheckBox2.TabIndex = 26
        Me.CheckBox2.Text = "Digitally Sign Return"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CmbPendingDigiSign
        '
        Me.CmbPendingDigiSign.FormattingEnabled = True
        Me.CmbPendingDigiSign.Location = New System.Drawing.Point(317, 60)
        Me.CmbPendingDigiSign.Name = "CmbPendingDigiSign"
        Me.CmbPendingDigiSign.Size = New System.Drawing.Size(210, 21)
        Me.CmbPendingDigiSign.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(22, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(264, 14)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Please enter your e-Return Password :"
        '
        'txtUPwd
        '
        Me.txtUPwd.Location = New System.Drawing.Point(317, 25)
        Me.txtUPwd.Name = "txtUPwd"
        Me.txtUPwd.Size = New System.Drawing.Size(127, 21)
        Me.txtUPwd.TabIndex = 3
        Me.txtUPwd.UseSystemPasswordChar = True
        '
        'GroupBoxFC
        '
        Me.GroupBoxFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBoxFC.Controls.Add(Me.Label77)
        Me.GroupBoxFC.Controls.Add(Me.Label78)
        Me.GroupBoxFC.Controls.Add(Me.txtFCUP_Pwd)
        Me.GroupBoxFC.Controls.Add(Me.txtFCUP_UserId)
        Me.GroupBoxFC.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxFC.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxFC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBoxFC.Location = New System.Drawing.Point(148, 183)
        Me.GroupBoxFC.Name = "GroupBoxFC"
        Me.GroupBoxFC.Size = New System.Drawing.Size(614, 64)
        Me.GroupBoxFC.TabIndex = 28
        Me.GroupBoxFC.TabStop = False
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(348, 28)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(120, 14)
        Me.Label77.TabIndex = 38
        Me.Label77.Text = "Enter Password :"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(9, 30)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(137, 14)
        Me.Label78.TabIndex = 37
        Me.Label78.Text = "Enter NSDL/FC ID :"
        '
        'txtFCUP_Pwd
        '
        Me.txtFCUP_Pwd.Location = New System.Drawing.Point(479, 27)
        Me.txtFCUP_Pwd.Name = "txtFCUP_Pwd"
        Me.txtFCUP_Pwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFCUP_Pwd.Size = New System.Drawing.Size(132, 19)
        Me.txtFCUP_Pwd.TabIndex = 36
        '
        'txtFCUP_UserId
        '
        Me.txtFCUP_UserId.Location = New System.Drawing.Point(145, 25)
        Me.txtFCUP_UserId.MaxLength = 20
        Me.txtFCUP_UserId.Name = "txtFCUP_UserId"
        Me.txtFCUP_UserId.Size = New System.Drawing.Size(132, 19)
        Me.txtFCUP_UserId.TabIndex = 35
        '
        'lnkFCUP_PrintReport
        '
        Me.lnkFCUP_PrintReport.AutoSize = True
        Me.lnkFCUP_PrintReport.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkFCUP_PrintReport.Image = CType(resources.GetObject("lnkFCUP_PrintReport.Image"), System.Drawing.Image)
        Me.lnkFCUP_PrintReport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkFCUP_PrintReport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkFCUP_PrintReport.Location = New System.Drawing.Point(608, 313)
        Me.lnkFCUP_PrintReport.Name = "lnkFCUP_PrintReport"
        Me.lnkFCUP_PrintReport.Size = New System.Drawing.Size(134, 25)
        Me.lnkFCUP_PrintReport.TabIndex = 47
        Me.lnkFCUP_PrintReport.TabStop = True
        Me.lnkFCUP_PrintReport.Text = "     Print Report"
        Me.lnkFCUP_PrintReport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lnkFCUP_PrintReport.UseCompatibleTextRendering = True
        Me.lnkFCUP_PrintReport.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 454)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(875, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "____________________________________________________________________________________________________________________________"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(143, 348)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(25, 22)
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'txtURcpt
        '
        Me.txtURcpt.Location = New System.Drawing.Point(429, 253)
        Me.txtURcpt.Name = "txtURcpt"
        Me.txtURcpt.Size = New System.Drawing.Size(176, 21)
        Me.txtURcpt.TabIndex = 5
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(675, 277)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(101, 25)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "Browse"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(140, 253)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(242, 14)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Please enter your Receipt Number :"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(433, 304)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(136, 44)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "UploadFiles"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'txtXMLFold
        '
        Me.txtXMLFold.Location = New System.Drawing.Point(429, 280)
        Me.txtXMLFold.Name = "txtXMLFold"
        Me.txtXMLFold.Size = New System.Drawing.Size(240, 21)
        Me.txtXMLFold.TabIndex = 8
        '
        'txtmsg1
        '
        Me.txtmsg1.BackColor = System.Drawing.Color.White
        Me.txtmsg1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmsg1.Location = New System.Drawing.Point(143, 371)
        Me.txtmsg1.Multiline = True
        Me.txtmsg1.Name = "txtmsg1"
        Me.txtmsg1.ReadOnly = True
        Me.txtmsg1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtmsg1.Size = New System.Drawing.Size(665, 80)
        Me.txtmsg1.TabIndex = 13
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(140, 282)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(126, 14)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Select XML Folder"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.GroupBoxFCRPT)
        Me.TabPage6.Controls.Add(Me.GroupBoxCSCRPT)
        Me.TabPage6.Controls.Add(Me.Label64)
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(972, 616)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Print Reports"
        '
        'GroupBoxFCRPT
        '
        Me.GroupBoxFCRPT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBoxFCRPT.Controls.Add(Me.Label58)
        Me.GroupBoxFCRPT.Controls.Add(Me.Label60)
        Me.GroupBoxFCRPT.Controls.Add(Me.txtRptNFCpwd)
        Me.GroupBoxFCRPT.Controls.Add(Me.txtRptNFCID)
        Me.GroupBoxFCRPT.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxFCRPT.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxFCRPT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBoxFCRPT.Location = New System.Drawing.Point(132, 61)
        Me.GroupBoxFCRPT.Name = "GroupBoxFCRPT"
        Me.GroupBoxFCRPT.Size = New System.Drawing.Size(706, 90)
        Me.GroupBoxFCRPT.TabIndex = 30
        Me.GroupBoxFCRPT.TabStop = False
        Me.GroupBoxFCRPT.Text = "NSDL/FC Users only"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(352, 43)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 14)
        Me.Label58.TabIndex = 34
        Me.Label58.Text = "Enter Password :"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(72, 45)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(137, 14)
        Me.Label60.TabIndex = 33
        Me.Label60.Text = "Enter NSDL/FC ID :"
        '
        'txtRptNFCpwd
        '
        Me.txtRptNFCpwd.Location = New System.Drawing.Point(488, 40)
        Me.txtRptNFCpwd.Name = "txtRptNFCpwd"
        Me.txtRptNFCpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRptNFCpwd.Size = New System.Drawing.Size(132, 19)
        Me.txtRptNFCpwd.TabIndex = 32
        '
        'txtRptNFCID
        '
        Me.txtRptNFCID.Location = New System.Drawing.Point(208, 40)
        Me.txtRptNFCID.MaxLength = 20
        Me.txtRptNFCID.Name = "txtRptNFCID"
        Me.txtRptNFCID.Size = New System.Drawing.Size(132, 19)
        Me.txtRptNFCID.TabIndex = 31
        '
        'GroupBoxCSCRPT
        '
        Me.GroupBoxCSCRPT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBoxCSCRPT.Controls.Add(Me.TextBox12)
        Me.GroupBoxCSCRPT.Controls.Add(Me.TextBox13)
        Me.GroupBoxCSCRPT.Controls.Add(Me.Label61)
        Me.GroupBoxCSCRPT.Controls.Add(Me.Label62)
        Me.GroupBoxCSCRPT.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCSCRPT.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxCSCRPT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBoxCSCRPT.Location = New System.Drawing.Point(144, 114)
        Me.GroupBoxCSCRPT.Name = "GroupBoxCSCRPT"
        Me.GroupBoxCSCRPT.Size = New System.Drawing.Size(679, 72)
        Me.GroupBoxCSCRPT.TabIndex = 34
        Me.GroupBoxCSCRPT.TabStop = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(476, 27)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(132, 19)
        Me.TextBox12.TabIndex = 29
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(143, 28)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(132, 19)
        Me.TextBox13.TabIndex = 27
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(287, 32)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(178, 14)
        Me.Label61.TabIndex = 28
        Me.Label61.Text = "Enter Reference Number :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(37, 29)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(100, 14)
        Me.Label62.TabIndex = 27
        Me.Label62.Text = "Enter VLE ID :"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(360, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(283, 18)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Print Acknowledgement Report"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnRptAck)
        Me.GroupBox7.Controls.Add(Me.txtRptReceiptNo)
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Location = New System.Drawing.Point(132, 199)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(706, 206)
        Me.GroupBox7.TabIndex = 32
        Me.GroupBox7.TabStop = False
        '
        'btnRptAck
        '
        Me.btnRptAck.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRptAck.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRptAck.Image = CType(resources.GetObject("btnRptAck.Image"), System.Drawing.Image)
        Me.btnRptAck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRptAck.Location = New System.Drawing.Point(265, 112)
        Me.btnRptAck.Name = "btnRptAck"
        Me.btnRptAck.Size = New System.Drawing.Size(245, 59)
        Me.btnRptAck.TabIndex = 36
        Me.btnRptAck.Text = "Acknowledgement Report"
        Me.btnRptAck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRptAck.UseVisualStyleBackColor = True
        '
        'txtRptReceiptNo
        '
        Me.txtRptReceiptNo.Location = New System.Drawing.Point(366, 52)
        Me.txtRptReceiptNo.MaxLength = 14
        Me.txtRptReceiptNo.Name = "txtRptReceiptNo"
        Me.txtRptReceiptNo.Size = New System.Drawing.Size(214, 21)
        Me.txtRptReceiptNo.TabIndex = 35
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(96, 52)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(257, 17)
        Me.Label63.TabIndex = 34
        Me.Label63.Text = "Please enter your Receipt Number :"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(972, 616)
        Me.TabPage4.TabIndex = 7
        Me.TabPage4.Text = "Registration for Digital Signatures"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtDCPwd)
        Me.GroupBox11.Controls.Add(Me.lblDCPwd)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.txt_tindr)
        Me.GroupBox11.Controls.Add(Me.ComboBox4)
        Me.GroupBox11.Controls.Add(Me.Label47)
        Me.GroupBox11.Controls.Add(Me.GroupBox4)
        Me.GroupBox11.Controls.Add(Me.btn_registerdc)
        Me.GroupBox11.Location = New System.Drawing.Point(55, 71)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(864, 502)
        Me.GroupBox11.TabIndex = 37
        Me.GroupBox11.TabStop = False
        '
        'txtDCPwd
        '
        Me.txtDCPwd.Location = New System.Drawing.Point(372, 50)
        Me.txtDCPwd.Name = "txtDCPwd"
        Me.txtDCPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDCPwd.Size = New System.Drawing.Size(162, 21)
        Me.txtDCPwd.TabIndex = 41
        '
        'lblDCPwd
        '
        Me.lblDCPwd.AutoSize = True
        Me.lblDCPwd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDCPwd.Location = New System.Drawing.Point(180, 50)
        Me.lblDCPwd.Name = "lblDCPwd"
        Me.lblDCPwd.Size = New System.Drawing.Size(108, 13)
        Me.lblDCPwd.TabIndex = 40
        Me.lblDCPwd.Text = "Enter Password"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(180, 17)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(91, 13)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "Enter Tin No."
        '
        'txt_tindr
        '
        Me.txt_tindr.Location = New System.Drawing.Point(372, 17)
        Me.txt_tindr.MaxLength = 11
        Me.txt_tindr.Name = "txt_tindr"
        Me.txt_tindr.Size = New System.Drawing.Size(162, 21)
        Me.txt_tindr.TabIndex = 38
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(372, 82)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(346, 21)
        Me.ComboBox4.TabIndex = 36
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(180, 85)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(119, 13)
        Me.Label47.TabIndex = 37
        Me.Label47.Text = "Select Certificate"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.lbl_validfrom)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.lbl_thumbprint)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.lbl_validto)
        Me.GroupBox4.Controls.Add(Me.lbl_issuer)
        Me.GroupBox4.Controls.Add(Me.lbl_friendlyName)
        Me.GroupBox4.Location = New System.Drawing.Point(93, 156)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(679, 191)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Details Of Selected Certificate"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(200, 138)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(0, 13)
        Me.Label49.TabIndex = 32
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(200, 110)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(0, 13)
        Me.Label48.TabIndex = 31
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(200, 85)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(0, 13)
        Me.Label44.TabIndex = 30
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(200, 57)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(0, 13)
        Me.Label42.TabIndex = 29
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(200, 31)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(0, 13)
        Me.Label39.TabIndex = 27
        '
        'lbl_validfrom
        '
        Me.lbl_validfrom.AutoSize = True
        Me.lbl_validfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_validfrom.Location = New System.Drawing.Point(237, 85)
        Me.lbl_validfrom.Name = "lbl_validfrom"
        Me.lbl_validfrom.Size = New System.Drawing.Size(23, 13)
        Me.lbl_validfrom.TabIndex = 28
        Me.lbl_validfrom.Text = "...."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(30, 108)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(119, 16)
        Me.Label43.TabIndex = 27
        Me.Label43.Text = "Expire Date      :"
        '
        'lbl_thumbprint
        '
        Me.lbl_thumbprint.AutoSize = True
        Me.lbl_thumbprint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_thumbprint.Location = New System.Drawing.Point(237, 139)
        Me.lbl_thumbprint.Name = "lbl_thumbprint"
        Me.lbl_thumbprint.Size = New System.Drawing.Size(23, 13)
        Me.lbl_thumbprint.TabIndex = 25
        Me.lbl_thumbprint.Text = "...."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(30, 136)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(118, 16)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "Thumb Print     :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(30, 82)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(118, 16)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "Valid From Date:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(28, 54)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 16)
        Me.Label45.TabIndex = 20
        Me.Label45.Text = "Issuer Name     :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(28, 28)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(121, 16)
        Me.Label46.TabIndex = 19
        Me.Label46.Text = "Friendly  Name  :"
        '
        'lbl_validto
        '
        Me.lbl_validto.AutoSize = True
        Me.lbl_validto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_validto.Location = New System.Drawing.Point(237, 111)
        Me.lbl_validto.Name = "lbl_validto"
        Me.lbl_validto.Size = New System.Drawing.Size(23, 13)
        Me.lbl_validto.TabIndex = 17
        Me.lbl_validto.Text = "...."
        '
        'lbl_issuer
        '
        Me.lbl_issuer.AutoSize = True
        Me.lbl_issuer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_issuer.Location = New System.Drawing.Point(237, 57)
        Me.lbl_issuer.Name = "lbl_issuer"
        Me.lbl_issuer.Size = New System.Drawing.Size(23, 13)
        Me.lbl_issuer.TabIndex = 15
        Me.lbl_issuer.Text = "...."
        '
        'lbl_friendlyName
        '
        Me.lbl_friendlyName.AutoSize = True
        Me.lbl_friendlyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_friendlyName.Location = New System.Drawing.Point(237, 31)
        Me.lbl_friendlyName.Name = "lbl_friendlyName"
        Me.lbl_friendlyName.Size = New System.Drawing.Size(23, 13)
        Me.lbl_friendlyName.TabIndex = 14
        Me.lbl_friendlyName.Text = "...."
        '
        'btn_registerdc
        '
        Me.btn_registerdc.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_registerdc.Enabled = False
        Me.btn_registerdc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_registerdc.ForeColor = System.Drawing.Color.Navy
        Me.btn_registerdc.Image = CType(resources.GetObject("btn_registerdc.Image"), System.Drawing.Image)
        Me.btn_registerdc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_registerdc.Location = New System.Drawing.Point(331, 375)
        Me.btn_registerdc.Name = "btn_registerdc"
        Me.btn_registerdc.Size = New System.Drawing.Size(203, 45)
        Me.btn_registerdc.TabIndex = 33
        Me.btn_registerdc.Text = "Register Certificate"
        Me.btn_registerdc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_registerdc.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(221, 680)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(532, 14)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Developed by Acme Software Group , Regional Unit , Example City - 000000"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(7, 2)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(125, 36)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 35
        Me.PictureBox8.TabStop = False
        '
        'ConnectStateView1
        '
        Me.ConnectStateView1.Location = New System.Drawing.Point(442, -6)
        Me.ConnectStateView1.Name = "ConnectStateView1"
        Me.ConnectStateView1.Size = New System.Drawing.Size(271, 44)
        Me.ConnectStateView1.TabIndex = 1
        '
        'ConnectQualityView1
        '
        Me.ConnectQualityView1.Location = New System.Drawing.Point(712, -4)
        Me.ConnectQualityView1.Name = "ConnectQualityView1"
        Me.ConnectQualityView1.Size = New System.Drawing.Size(237, 42)
        Me.ConnectQualityView1.TabIndex = 0
        '
        'MenuPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(985, 699)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.ConnectStateView1)
        Me.Controls.Add(Me.ConnectQualityView1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MenuPage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tool for Validation of Return Form-52"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox_FCRCDigitised.ResumeLayout(False)
        Me.GroupBox_FCRCDigitised.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PB22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBoxCSC.ResumeLayout(False)
        Me.GroupBoxCSC.PerformLayout()
        Me.GroupBoxDealer.ResumeLayout(False)
        Me.GroupBoxDealer.PerformLayout()
        Me.GroupBoxFC.ResumeLayout(False)
        Me.GroupBoxFC.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBoxFCRPT.ResumeLayout(False)
        Me.GroupBoxFCRPT.PerformLayout()
        Me.GroupBoxCSCRPT.ResumeLayout(False)
        Me.GroupBoxCSCRPT.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
