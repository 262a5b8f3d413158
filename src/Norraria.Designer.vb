Partial Class Norraria
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Norraria))
        Me.AxWMP1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.tmrMessage = New System.Windows.Forms.Timer()
        Me.OSD2 = New System.Windows.Forms.Label()
        Me.AxWMP2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PBAddRemoveFav = New System.Windows.Forms.PictureBox()
        Me.tmrMenu = New System.Windows.Forms.Timer()
        Me.PBShowProperties = New System.Windows.Forms.PictureBox()
        Me.PBFullScreen = New System.Windows.Forms.PictureBox()
        Me.PBChanList = New System.Windows.Forms.PictureBox()
        Me.PBChanInfo = New System.Windows.Forms.PictureBox()
        Me.PBFavLeft = New System.Windows.Forms.PictureBox()
        Me.PBFavRight = New System.Windows.Forms.PictureBox()
        Me.tmrNetwork = New System.Windows.Forms.Timer()
        Me.tmrPlay = New System.Windows.Forms.Timer()
        Me.pnlMenu = New System.Windows.Forms.Panel()
        Me.PBSearch = New System.Windows.Forms.PictureBox()
        Me.PBSelection = New System.Windows.Forms.PictureBox()
        Me.pnlFavs = New System.Windows.Forms.Panel()
        Me.lblNoFavs = New System.Windows.Forms.Label()
        Me.PBFAddRemoveFav = New System.Windows.Forms.PictureBox()
        Me.PBManage = New System.Windows.Forms.PictureBox()
        Me.ResPagesLbl = New System.Windows.Forms.Label()
        Me.tbFav3 = New System.Windows.Forms.TextBox()
        Me.tbFav2 = New System.Windows.Forms.TextBox()
        Me.tbFav1 = New System.Windows.Forms.TextBox()
        Me.PBFavBG1 = New System.Windows.Forms.PictureBox()
        Me.tbFav0 = New System.Windows.Forms.TextBox()
        Me.PBFavBG0 = New System.Windows.Forms.PictureBox()
        Me.PBBack = New System.Windows.Forms.PictureBox()
        Me.PBSelectionFav = New System.Windows.Forms.PictureBox()
        Me.PBFavBG2 = New System.Windows.Forms.PictureBox()
        Me.PBFavBG3 = New System.Windows.Forms.PictureBox()
        Me.OSD1 = New System.Windows.Forms.Label()
        Me.tmrFramerate = New System.Windows.Forms.Timer()
        Me.pnlDummyBar = New System.Windows.Forms.Panel()
        Me.PBDummyPlayStop = New System.Windows.Forms.PictureBox()
        Me.PBDummyInfo = New System.Windows.Forms.PictureBox()
        Me.PBVolumeDown = New System.Windows.Forms.PictureBox()
        Me.PBChannelUp = New System.Windows.Forms.PictureBox()
        Me.PBVolumeUp = New System.Windows.Forms.PictureBox()
        Me.PBChannelDown = New System.Windows.Forms.PictureBox()
        Me.PBSelectionDummy = New System.Windows.Forms.PictureBox()
        Me.pnlSysMenu = New System.Windows.Forms.Panel()
        Me.PBShowFavs = New System.Windows.Forms.PictureBox()
        Me.BAdvancedMenu = New System.Windows.Forms.Button()
        Me.BDummyMenu = New System.Windows.Forms.Button()
        Me.tmrDispose = New System.Windows.Forms.Timer()
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.ilIconsRect = New System.Windows.Forms.ImageList()
        Me.pnlBanner = New System.Windows.Forms.Panel()
        Me.PBBanner = New System.Windows.Forms.PictureBox()
        Me.Action = New System.Windows.Forms.Button()
        Me.lBanner = New System.Windows.Forms.Label()
        Me.tmrBannerOff = New System.Windows.Forms.Timer()
        Me.ilButtons = New System.Windows.Forms.ImageList()
        Me.ilBannerImages = New System.Windows.Forms.ImageList()
        Me.pbMiniIcon = New System.Windows.Forms.PictureBox()
        Me.pnlLoginForm = New System.Windows.Forms.Panel()
        Me.llLostPass = New System.Windows.Forms.LinkLabel()
        Me.bLogin = New System.Windows.Forms.Button()
        Me.lLogin = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPass = New System.Windows.Forms.TextBox()
        Me.tbUser = New System.Windows.Forms.TextBox()
        Me.cbRemember = New System.Windows.Forms.CheckBox()
        Me.pnlLostPass = New System.Windows.Forms.Panel()
        Me.llSendMail = New System.Windows.Forms.LinkLabel()
        Me.bLostPassCancel = New System.Windows.Forms.Button()
        Me.lLostPass = New System.Windows.Forms.Label()
        Me.bLostPass = New System.Windows.Forms.Button()
        Me.tbMailLostPass = New System.Windows.Forms.TextBox()
        Me.lLostPassText = New System.Windows.Forms.Label()
        Me.bRegister = New System.Windows.Forms.Button()
        Me.lErrorHeader = New System.Windows.Forms.Label()
        Me.RegisterPanel = New System.Windows.Forms.Panel()
        Me.cbMails = New System.Windows.Forms.CheckBox()
        Me.cbCountry = New System.Windows.Forms.ComboBox()
        Me.RadioButtonSex2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonSex1 = New System.Windows.Forms.RadioButton()
        Me.llTerms = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbRDOBYear = New System.Windows.Forms.TextBox()
        Me.tbRDOBDay = New System.Windows.Forms.TextBox()
        Me.tbRDOBMonth = New System.Windows.Forms.TextBox()
        Me.bRRegister = New System.Windows.Forms.Button()
        Me.bRCancel = New System.Windows.Forms.Button()
        Me.pnlSeparator = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbRMail = New System.Windows.Forms.TextBox()
        Me.tbRPassConfirm = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbRPass = New System.Windows.Forms.TextBox()
        Me.tbRUser = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbTerms = New System.Windows.Forms.CheckBox()
        Me.pnlRConfirm = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.bRConfirmYes = New System.Windows.Forms.Button()
        Me.bRConfirmNo = New System.Windows.Forms.Button()
        Me.tbRConfirm = New System.Windows.Forms.TextBox()
        Me.lbRConfirm = New System.Windows.Forms.Label()
        Me.pnlListSelection = New System.Windows.Forms.Panel()
        Me.pbListSelect4 = New System.Windows.Forms.PictureBox()
        Me.pbListSelect3 = New System.Windows.Forms.PictureBox()
        Me.pbListSelect2 = New System.Windows.Forms.PictureBox()
        Me.pbListSelect1 = New System.Windows.Forms.PictureBox()
        Me.ilFavBG = New System.Windows.Forms.ImageList()
        Me.tmrCheckUpdates = New System.Windows.Forms.Timer()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.pnlLoginRegister = New System.Windows.Forms.Panel()
        Me.pnlLoginError = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnRetryYes = New System.Windows.Forms.Button()
        Me.btnRetryNo = New System.Windows.Forms.Button()
        Me.bErrorOK = New System.Windows.Forms.Button()
        Me.tbAdditionalCosts = New System.Windows.Forms.TextBox()
        Me.tbErrorMessage = New System.Windows.Forms.TextBox()
        Me.pnlSignUp = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pnlSignUpForm = New System.Windows.Forms.Panel()
        Me.pnlTerms = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bRTermsBack = New System.Windows.Forms.Button()
        Me.Browser = New System.Windows.Forms.WebBrowser()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tmrBannerActivation = New System.Windows.Forms.Timer()
        Me.tmrStats = New System.Windows.Forms.Timer()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.bKey = New System.Windows.Forms.Button()
        Me.tmrLowFramerateOSD = New System.Windows.Forms.Timer()
        Me.tmrOSD2Animation = New System.Windows.Forms.Timer()
        Me.ilIconsSquare = New System.Windows.Forms.ImageList()
        Me.tmrTimeout = New System.Windows.Forms.Timer()
        Me.pnlMenu.SuspendLayout()
        Me.pnlFavs.SuspendLayout()
        Me.pnlDummyBar.SuspendLayout()
        Me.pnlSysMenu.SuspendLayout()
        Me.pnlBanner.SuspendLayout()
        Me.pnlLoginForm.SuspendLayout()
        Me.pnlLostPass.SuspendLayout()
        Me.RegisterPanel.SuspendLayout()
        Me.pnlRConfirm.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlListSelection.SuspendLayout()
        Me.pnlLogin.SuspendLayout()
        Me.pnlLoginRegister.SuspendLayout()
        Me.pnlLoginError.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSignUp.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlSignUpForm.SuspendLayout()
        Me.pnlTerms.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxWMP1
        '
        Me.AxWMP1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxWMP1.Ctlenabled = False
        Me.AxWMP1.enableContextMenu = False
        Me.AxWMP1.Enabled = False
        Me.AxWMP1.Location = New System.Drawing.Point(0, 16)
        Me.AxWMP1.Name = "AxWMP1"
        Me.AxWMP1.ParentContainer = Me
        Me.AxWMP1.Size = New System.Drawing.Size(240, 302)
        Me.AxWMP1.TabIndex = 0
        Me.AxWMP1.TabStop = False
        Me.AxWMP1.Text = "AxWMP1"
        '
        'tmrMessage
        '
        Me.tmrMessage.Interval = 2000
        '
        'OSD2
        '
        Me.OSD2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OSD2.BackColor = System.Drawing.Color.Black
        Me.OSD2.ForeColor = System.Drawing.Color.White
        Me.OSD2.Location = New System.Drawing.Point(0, 15)
        Me.OSD2.Name = "OSD2"
        Me.OSD2.Size = New System.Drawing.Size(240, 15)
        Me.OSD2.Text = "OSD2"
        Me.OSD2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OSD2.Visible = False
        '
        'AxWMP2
        '
        Me.AxWMP2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxWMP2.Ctlenabled = False
        Me.AxWMP2.enableContextMenu = False
        Me.AxWMP2.Enabled = False
        Me.AxWMP2.Location = New System.Drawing.Point(0, 16)
        Me.AxWMP2.Name = "AxWMP2"
        Me.AxWMP2.ParentContainer = Me
        Me.AxWMP2.Size = New System.Drawing.Size(240, 302)
        Me.AxWMP2.TabIndex = 0
        Me.AxWMP2.TabStop = False
        Me.AxWMP2.Text = "AxWMP2"
        Me.AxWMP2.Visible = False
        '
        'PBAddRemoveFav
        '
        Me.PBAddRemoveFav.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBAddRemoveFav.BackColor = System.Drawing.Color.Black
        Me.PBAddRemoveFav.Location = New System.Drawing.Point(42, 6)
        Me.PBAddRemoveFav.Name = "PBAddRemoveFav"
        Me.PBAddRemoveFav.Size = New System.Drawing.Size(37, 49)
        Me.PBAddRemoveFav.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tmrMenu
        '
        Me.tmrMenu.Interval = MENU_TIMER_INTERVAL
        '
        'PBShowProperties
        '
        Me.PBShowProperties.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBShowProperties.BackColor = System.Drawing.Color.Black
        Me.PBShowProperties.Location = New System.Drawing.Point(202, 6)
        Me.PBShowProperties.Name = "PBShowProperties"
        Me.PBShowProperties.Size = New System.Drawing.Size(37, 49)
        Me.PBShowProperties.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBFullScreen
        '
        Me.PBFullScreen.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBFullScreen.BackColor = System.Drawing.Color.Black
        Me.PBFullScreen.Location = New System.Drawing.Point(162, 6)
        Me.PBFullScreen.Name = "PBFullScreen"
        Me.PBFullScreen.Size = New System.Drawing.Size(37, 49)
        Me.PBFullScreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBChanList
        '
        Me.PBChanList.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBChanList.BackColor = System.Drawing.Color.Black
        Me.PBChanList.Location = New System.Drawing.Point(2, 6)
        Me.PBChanList.Name = "PBChanList"
        Me.PBChanList.Size = New System.Drawing.Size(37, 49)
        Me.PBChanList.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBChanInfo
        '
        Me.PBChanInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBChanInfo.BackColor = System.Drawing.Color.Black
        Me.PBChanInfo.Location = New System.Drawing.Point(82, 6)
        Me.PBChanInfo.Name = "PBChanInfo"
        Me.PBChanInfo.Size = New System.Drawing.Size(37, 49)
        Me.PBChanInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBFavLeft
        '
        Me.PBFavLeft.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBFavLeft.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavLeft.Location = New System.Drawing.Point(122, 71)
        Me.PBFavLeft.Name = "PBFavLeft"
        Me.PBFavLeft.Size = New System.Drawing.Size(37, 49)
        Me.PBFavLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBFavRight
        '
        Me.PBFavRight.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBFavRight.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavRight.Location = New System.Drawing.Point(162, 71)
        Me.PBFavRight.Name = "PBFavRight"
        Me.PBFavRight.Size = New System.Drawing.Size(37, 49)
        Me.PBFavRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tmrNetwork
        '
        Me.tmrNetwork.Enabled = True
        Me.tmrNetwork.Interval = 5000
        '
        'tmrPlay
        '
        Me.tmrPlay.Interval = 2000
        '
        'pnlMenu
        '
        Me.pnlMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMenu.BackColor = System.Drawing.Color.Black
        Me.pnlMenu.Controls.Add(Me.PBSearch)
        Me.pnlMenu.Controls.Add(Me.PBAddRemoveFav)
        Me.pnlMenu.Controls.Add(Me.PBFullScreen)
        Me.pnlMenu.Controls.Add(Me.PBChanList)
        Me.pnlMenu.Controls.Add(Me.PBChanInfo)
        Me.pnlMenu.Controls.Add(Me.PBShowProperties)
        Me.pnlMenu.Controls.Add(Me.PBSelection)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 238)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(240, 55)
        Me.pnlMenu.Visible = False
        '
        'PBSearch
        '
        Me.PBSearch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSearch.BackColor = System.Drawing.Color.Black
        Me.PBSearch.Location = New System.Drawing.Point(122, 6)
        Me.PBSearch.Name = "PBSearch"
        Me.PBSearch.Size = New System.Drawing.Size(37, 49)
        Me.PBSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelection
        '
        Me.PBSelection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelection.Enabled = False
        Me.PBSelection.Location = New System.Drawing.Point(8, 2)
        Me.PBSelection.Name = "PBSelection"
        Me.PBSelection.Size = New System.Drawing.Size(30, 4)
        Me.PBSelection.Visible = False
        '
        'pnlFavs
        '
        Me.pnlFavs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFavs.BackColor = System.Drawing.Color.Black
        Me.pnlFavs.Controls.Add(Me.lblNoFavs)
        Me.pnlFavs.Controls.Add(Me.PBFAddRemoveFav)
        Me.pnlFavs.Controls.Add(Me.PBManage)
        Me.pnlFavs.Controls.Add(Me.ResPagesLbl)
        Me.pnlFavs.Controls.Add(Me.tbFav3)
        Me.pnlFavs.Controls.Add(Me.tbFav2)
        Me.pnlFavs.Controls.Add(Me.tbFav1)
        Me.pnlFavs.Controls.Add(Me.PBFavBG1)
        Me.pnlFavs.Controls.Add(Me.tbFav0)
        Me.pnlFavs.Controls.Add(Me.PBFavBG0)
        Me.pnlFavs.Controls.Add(Me.PBBack)
        Me.pnlFavs.Controls.Add(Me.PBFavLeft)
        Me.pnlFavs.Controls.Add(Me.PBFavRight)
        Me.pnlFavs.Controls.Add(Me.PBSelectionFav)
        Me.pnlFavs.Controls.Add(Me.PBFavBG2)
        Me.pnlFavs.Controls.Add(Me.PBFavBG3)
        Me.pnlFavs.Location = New System.Drawing.Point(0, 173)
        Me.pnlFavs.Name = "pnlFavs"
        Me.pnlFavs.Size = New System.Drawing.Size(240, 120)
        Me.pnlFavs.Visible = False
        '
        'lblNoFavs
        '
        Me.lblNoFavs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblNoFavs.BackColor = System.Drawing.Color.Black
        Me.lblNoFavs.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblNoFavs.ForeColor = System.Drawing.Color.White
        Me.lblNoFavs.Location = New System.Drawing.Point(45, 7)
        Me.lblNoFavs.Name = "lblNoFavs"
        Me.lblNoFavs.Size = New System.Drawing.Size(150, 18)
        Me.lblNoFavs.Text = "No favorites added yet"
        Me.lblNoFavs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblNoFavs.Visible = False
        '
        'PBFAddRemoveFav
        '
        Me.PBFAddRemoveFav.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBFAddRemoveFav.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFAddRemoveFav.Location = New System.Drawing.Point(42, 71)
        Me.PBFAddRemoveFav.Name = "PBFAddRemoveFav"
        Me.PBFAddRemoveFav.Size = New System.Drawing.Size(37, 49)
        Me.PBFAddRemoveFav.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBManage
        '
        Me.PBManage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBManage.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBManage.Location = New System.Drawing.Point(82, 71)
        Me.PBManage.Name = "PBManage"
        Me.PBManage.Size = New System.Drawing.Size(37, 49)
        Me.PBManage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ResPagesLbl
        '
        Me.ResPagesLbl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ResPagesLbl.BackColor = System.Drawing.SystemColors.Desktop
        Me.ResPagesLbl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ResPagesLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ResPagesLbl.Location = New System.Drawing.Point(2, 73)
        Me.ResPagesLbl.Name = "ResPagesLbl"
        Me.ResPagesLbl.Size = New System.Drawing.Size(40, 17)
        Me.ResPagesLbl.Text = "99/99"
        Me.ResPagesLbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbFav3
        '
        Me.tbFav3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbFav3.BackColor = System.Drawing.Color.White
        Me.tbFav3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbFav3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbFav3.ForeColor = System.Drawing.Color.Black
        Me.tbFav3.Location = New System.Drawing.Point(129, 38)
        Me.tbFav3.Name = "tbFav3"
        Me.tbFav3.Size = New System.Drawing.Size(100, 21)
        Me.tbFav3.TabIndex = 25
        Me.tbFav3.TabStop = False
        '
        'tbFav2
        '
        Me.tbFav2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbFav2.BackColor = System.Drawing.Color.White
        Me.tbFav2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbFav2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbFav2.ForeColor = System.Drawing.Color.Black
        Me.tbFav2.Location = New System.Drawing.Point(11, 38)
        Me.tbFav2.Name = "tbFav2"
        Me.tbFav2.Size = New System.Drawing.Size(100, 21)
        Me.tbFav2.TabIndex = 22
        Me.tbFav2.TabStop = False
        '
        'tbFav1
        '
        Me.tbFav1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbFav1.BackColor = System.Drawing.Color.White
        Me.tbFav1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbFav1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbFav1.ForeColor = System.Drawing.Color.Black
        Me.tbFav1.Location = New System.Drawing.Point(129, 7)
        Me.tbFav1.Name = "tbFav1"
        Me.tbFav1.Size = New System.Drawing.Size(100, 21)
        Me.tbFav1.TabIndex = 19
        Me.tbFav1.TabStop = False
        '
        'PBFavBG1
        '
        Me.PBFavBG1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PBFavBG1.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavBG1.Location = New System.Drawing.Point(124, 0)
        Me.PBFavBG1.Name = "PBFavBG1"
        Me.PBFavBG1.Size = New System.Drawing.Size(110, 31)
        Me.PBFavBG1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'tbFav0
        '
        Me.tbFav0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tbFav0.BackColor = System.Drawing.Color.White
        Me.tbFav0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbFav0.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbFav0.ForeColor = System.Drawing.Color.Black
        Me.tbFav0.Location = New System.Drawing.Point(11, 7)
        Me.tbFav0.Name = "tbFav0"
        Me.tbFav0.Size = New System.Drawing.Size(100, 21)
        Me.tbFav0.TabIndex = 9
        Me.tbFav0.TabStop = False
        '
        'PBFavBG0
        '
        Me.PBFavBG0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PBFavBG0.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavBG0.Location = New System.Drawing.Point(6, 0)
        Me.PBFavBG0.Name = "PBFavBG0"
        Me.PBFavBG0.Size = New System.Drawing.Size(110, 31)
        Me.PBFavBG0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBBack
        '
        Me.PBBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBack.Location = New System.Drawing.Point(202, 71)
        Me.PBBack.Name = "PBBack"
        Me.PBBack.Size = New System.Drawing.Size(37, 49)
        Me.PBBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelectionFav
        '
        Me.PBSelectionFav.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelectionFav.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelectionFav.Enabled = False
        Me.PBSelectionFav.Location = New System.Drawing.Point(122, 66)
        Me.PBSelectionFav.Name = "PBSelectionFav"
        Me.PBSelectionFav.Size = New System.Drawing.Size(30, 4)
        '
        'PBFavBG2
        '
        Me.PBFavBG2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PBFavBG2.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavBG2.Location = New System.Drawing.Point(6, 31)
        Me.PBFavBG2.Name = "PBFavBG2"
        Me.PBFavBG2.Size = New System.Drawing.Size(110, 31)
        Me.PBFavBG2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBFavBG3
        '
        Me.PBFavBG3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PBFavBG3.BackColor = System.Drawing.SystemColors.Desktop
        Me.PBFavBG3.Location = New System.Drawing.Point(124, 31)
        Me.PBFavBG3.Name = "PBFavBG3"
        Me.PBFavBG3.Size = New System.Drawing.Size(110, 31)
        Me.PBFavBG3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'OSD1
        '
        Me.OSD1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OSD1.BackColor = System.Drawing.Color.Black
        Me.OSD1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.OSD1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.OSD1.Location = New System.Drawing.Point(0, 0)
        Me.OSD1.Name = "OSD1"
        Me.OSD1.Size = New System.Drawing.Size(240, 15)
        Me.OSD1.Text = "OSD1"
        Me.OSD1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.OSD1.Visible = False
        '
        'tmrFramerate
        '
        Me.tmrFramerate.Interval = 1000
        '
        'pnlDummyBar
        '
        Me.pnlDummyBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDummyBar.BackColor = System.Drawing.Color.Black
        Me.pnlDummyBar.Controls.Add(Me.PBDummyPlayStop)
        Me.pnlDummyBar.Controls.Add(Me.PBDummyInfo)
        Me.pnlDummyBar.Controls.Add(Me.PBVolumeDown)
        Me.pnlDummyBar.Controls.Add(Me.PBChannelUp)
        Me.pnlDummyBar.Controls.Add(Me.PBVolumeUp)
        Me.pnlDummyBar.Controls.Add(Me.PBChannelDown)
        Me.pnlDummyBar.Controls.Add(Me.PBSelectionDummy)
        Me.pnlDummyBar.Location = New System.Drawing.Point(0, 238)
        Me.pnlDummyBar.Name = "pnlDummyBar"
        Me.pnlDummyBar.Size = New System.Drawing.Size(240, 55)
        Me.pnlDummyBar.Visible = False
        '
        'PBDummyPlayStop
        '
        Me.PBDummyPlayStop.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBDummyPlayStop.BackColor = System.Drawing.Color.Black
        Me.PBDummyPlayStop.Location = New System.Drawing.Point(202, 6)
        Me.PBDummyPlayStop.Name = "PBDummyPlayStop"
        Me.PBDummyPlayStop.Size = New System.Drawing.Size(37, 49)
        Me.PBDummyPlayStop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBDummyInfo
        '
        Me.PBDummyInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBDummyInfo.BackColor = System.Drawing.Color.Black
        Me.PBDummyInfo.Location = New System.Drawing.Point(82, 6)
        Me.PBDummyInfo.Name = "PBDummyInfo"
        Me.PBDummyInfo.Size = New System.Drawing.Size(37, 49)
        Me.PBDummyInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBVolumeDown
        '
        Me.PBVolumeDown.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBVolumeDown.BackColor = System.Drawing.Color.Black
        Me.PBVolumeDown.Location = New System.Drawing.Point(42, 6)
        Me.PBVolumeDown.Name = "PBVolumeDown"
        Me.PBVolumeDown.Size = New System.Drawing.Size(37, 49)
        Me.PBVolumeDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBChannelUp
        '
        Me.PBChannelUp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBChannelUp.BackColor = System.Drawing.Color.Black
        Me.PBChannelUp.Location = New System.Drawing.Point(122, 6)
        Me.PBChannelUp.Name = "PBChannelUp"
        Me.PBChannelUp.Size = New System.Drawing.Size(37, 49)
        Me.PBChannelUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBVolumeUp
        '
        Me.PBVolumeUp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBVolumeUp.BackColor = System.Drawing.Color.Black
        Me.PBVolumeUp.Location = New System.Drawing.Point(2, 6)
        Me.PBVolumeUp.Name = "PBVolumeUp"
        Me.PBVolumeUp.Size = New System.Drawing.Size(37, 49)
        Me.PBVolumeUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBChannelDown
        '
        Me.PBChannelDown.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBChannelDown.BackColor = System.Drawing.Color.Black
        Me.PBChannelDown.Location = New System.Drawing.Point(162, 6)
        Me.PBChannelDown.Name = "PBChannelDown"
        Me.PBChannelDown.Size = New System.Drawing.Size(37, 49)
        Me.PBChannelDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelectionDummy
        '
        Me.PBSelectionDummy.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelectionDummy.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelectionDummy.Enabled = False
        Me.PBSelectionDummy.Location = New System.Drawing.Point(3, 2)
        Me.PBSelectionDummy.Name = "PBSelectionDummy"
        Me.PBSelectionDummy.Size = New System.Drawing.Size(30, 4)
        '
        'pnlSysMenu
        '
        Me.pnlSysMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSysMenu.BackColor = System.Drawing.Color.Black
        Me.pnlSysMenu.Controls.Add(Me.PBShowFavs)
        Me.pnlSysMenu.Controls.Add(Me.BAdvancedMenu)
        Me.pnlSysMenu.Controls.Add(Me.BDummyMenu)
        Me.pnlSysMenu.Location = New System.Drawing.Point(0, 267)
        Me.pnlSysMenu.Name = "pnlSysMenu"
        Me.pnlSysMenu.Size = New System.Drawing.Size(240, 26)
        Me.pnlSysMenu.Visible = False
        '
        'PBShowFavs
        '
        Me.PBShowFavs.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBShowFavs.Image = CType(resources.GetObject("PBShowFavs.Image"), System.Drawing.Image)
        Me.PBShowFavs.Location = New System.Drawing.Point(111, 4)
        Me.PBShowFavs.Name = "PBShowFavs"
        Me.PBShowFavs.Size = New System.Drawing.Size(20, 20)
        Me.PBShowFavs.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'BAdvancedMenu
        '
        Me.BAdvancedMenu.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BAdvancedMenu.BackColor = System.Drawing.Color.Black
        Me.BAdvancedMenu.ForeColor = System.Drawing.Color.White
        Me.BAdvancedMenu.Location = New System.Drawing.Point(130, 0)
        Me.BAdvancedMenu.Name = "BAdvancedMenu"
        Me.BAdvancedMenu.Size = New System.Drawing.Size(110, 30)
        Me.BAdvancedMenu.TabIndex = 0
        Me.BAdvancedMenu.TabStop = False
        Me.BAdvancedMenu.Text = "Menu"
        '
        'BDummyMenu
        '
        Me.BDummyMenu.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BDummyMenu.BackColor = System.Drawing.Color.Black
        Me.BDummyMenu.ForeColor = System.Drawing.Color.White
        Me.BDummyMenu.Location = New System.Drawing.Point(0, 0)
        Me.BDummyMenu.Name = "BDummyMenu"
        Me.BDummyMenu.Size = New System.Drawing.Size(110, 30)
        Me.BDummyMenu.TabIndex = 0
        Me.BDummyMenu.TabStop = False
        Me.BDummyMenu.Text = "Controls"
        '
        'tmrDispose
        '
        Me.tmrDispose.Interval = 2000
        '
        'ilIconsRect
        '
        Me.ilIconsRect.ImageSize = New System.Drawing.Size(17, 15)
        Me.ilIconsRect.Images.Clear()
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ilIconsRect.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        '
        'pnlBanner
        '
        Me.pnlBanner.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBanner.BackColor = System.Drawing.Color.Black
        Me.pnlBanner.Controls.Add(Me.PBBanner)
        Me.pnlBanner.Controls.Add(Me.Action)
        Me.pnlBanner.Controls.Add(Me.lBanner)
        Me.pnlBanner.Location = New System.Drawing.Point(0, 0)
        Me.pnlBanner.Name = "pnlBanner"
        Me.pnlBanner.Size = New System.Drawing.Size(240, 293)
        Me.pnlBanner.Visible = False
        '
        'PBBanner
        '
        Me.PBBanner.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBanner.BackColor = System.Drawing.Color.Black
        Me.PBBanner.Location = New System.Drawing.Point(1, 110)
        Me.PBBanner.Name = "PBBanner"
        Me.PBBanner.Size = New System.Drawing.Size(256, 77)
        Me.PBBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Action
        '
        Me.Action.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Action.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Action.Location = New System.Drawing.Point(174, 85)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(66, 21)
        Me.Action.TabIndex = 2
        Me.Action.TabStop = False
        Me.Action.Text = "Download"
        '
        'lBanner
        '
        Me.lBanner.BackColor = System.Drawing.Color.Black
        Me.lBanner.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lBanner.ForeColor = System.Drawing.Color.White
        Me.lBanner.Location = New System.Drawing.Point(0, 85)
        Me.lBanner.Name = "lBanner"
        Me.lBanner.Size = New System.Drawing.Size(239, 20)
        Me.lBanner.Text = "Smashing Pumpkins"
        '
        'tmrBannerOff
        '
        Me.tmrBannerOff.Interval = 10000
        '
        'ilButtons
        '
        Me.ilButtons.ImageSize = New System.Drawing.Size(37, 49)
        Me.ilButtons.Images.Clear()
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource20"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource21"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource22"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource23"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource24"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource25"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource26"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource27"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource28"), System.Drawing.Image))
        Me.ilButtons.Images.Add(CType(resources.GetObject("resource29"), System.Drawing.Image))
        '
        'ilBannerImages
        '
        Me.ilBannerImages.ImageSize = New System.Drawing.Size(256, 77)
        Me.ilBannerImages.Images.Clear()
        Me.ilBannerImages.Images.Add(CType(resources.GetObject("resource30"), System.Drawing.Image))
        '
        'pbMiniIcon
        '
        Me.pbMiniIcon.BackColor = System.Drawing.Color.Black
        Me.pbMiniIcon.Location = New System.Drawing.Point(3, 2)
        Me.pbMiniIcon.Name = "pbMiniIcon"
        Me.pbMiniIcon.Size = New System.Drawing.Size(17, 15)
        Me.pbMiniIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pnlLoginForm
        '
        Me.pnlLoginForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoginForm.AutoScroll = True
        Me.pnlLoginForm.BackColor = System.Drawing.Color.White
        Me.pnlLoginForm.Controls.Add(Me.llLostPass)
        Me.pnlLoginForm.Controls.Add(Me.bLogin)
        Me.pnlLoginForm.Controls.Add(Me.lLogin)
        Me.pnlLoginForm.Controls.Add(Me.Label2)
        Me.pnlLoginForm.Controls.Add(Me.Label1)
        Me.pnlLoginForm.Controls.Add(Me.tbPass)
        Me.pnlLoginForm.Controls.Add(Me.tbUser)
        Me.pnlLoginForm.Controls.Add(Me.cbRemember)
        Me.pnlLoginForm.Location = New System.Drawing.Point(2, 2)
        Me.pnlLoginForm.Name = "pnlLoginForm"
        Me.pnlLoginForm.Size = New System.Drawing.Size(186, 124)
        '
        'llLostPass
        '
        Me.llLostPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llLostPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        Me.llLostPass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.llLostPass.Location = New System.Drawing.Point(90, 69)
        Me.llLostPass.Name = "llLostPass"
        Me.llLostPass.Size = New System.Drawing.Size(94, 14)
        Me.llLostPass.TabIndex = 5
        Me.llLostPass.Text = "Forgot password?"
        Me.llLostPass.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bLogin
        '
        Me.bLogin.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bLogin.BackColor = System.Drawing.Color.White
        Me.bLogin.ForeColor = System.Drawing.Color.Black
        Me.bLogin.Location = New System.Drawing.Point(58, 101)
        Me.bLogin.Name = "bLogin"
        Me.bLogin.Size = New System.Drawing.Size(72, 20)
        Me.bLogin.TabIndex = 4
        Me.bLogin.Text = "Login"
        '
        'lLogin
        '
        Me.lLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lLogin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lLogin.Location = New System.Drawing.Point(0, 0)
        Me.lLogin.Name = "lLogin"
        Me.lLogin.Size = New System.Drawing.Size(189, 16)
        Me.lLogin.Text = "Login"
        Me.lLogin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(4, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 20)
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.Text = "Mail / User"
        '
        'tbPass
        '
        Me.tbPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPass.BackColor = System.Drawing.Color.White
        Me.tbPass.ForeColor = System.Drawing.Color.Black
        Me.tbPass.Location = New System.Drawing.Point(71, 47)
        Me.tbPass.Name = "tbPass"
        Me.tbPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPass.Size = New System.Drawing.Size(113, 21)
        Me.tbPass.TabIndex = 2
        '
        'tbUser
        '
        Me.tbUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUser.BackColor = System.Drawing.Color.White
        Me.tbUser.ForeColor = System.Drawing.Color.Black
        Me.tbUser.Location = New System.Drawing.Point(71, 19)
        Me.tbUser.Name = "tbUser"
        Me.tbUser.Size = New System.Drawing.Size(113, 21)
        Me.tbUser.TabIndex = 1
        '
        'cbRemember
        '
        Me.cbRemember.Checked = True
        Me.cbRemember.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRemember.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.cbRemember.ForeColor = System.Drawing.Color.Black
        Me.cbRemember.Location = New System.Drawing.Point(4, 80)
        Me.cbRemember.Name = "cbRemember"
        Me.cbRemember.Size = New System.Drawing.Size(167, 20)
        Me.cbRemember.TabIndex = 3
        Me.cbRemember.Text = "Remember me"
        '
        'pnlLostPass
        '
        Me.pnlLostPass.Controls.Add(Me.llSendMail)
        Me.pnlLostPass.Controls.Add(Me.bLostPassCancel)
        Me.pnlLostPass.Controls.Add(Me.lLostPass)
        Me.pnlLostPass.Controls.Add(Me.bLostPass)
        Me.pnlLostPass.Controls.Add(Me.tbMailLostPass)
        Me.pnlLostPass.Controls.Add(Me.lLostPassText)
        Me.pnlLostPass.Location = New System.Drawing.Point(2, 2)
        Me.pnlLostPass.Name = "pnlLostPass"
        Me.pnlLostPass.Size = New System.Drawing.Size(186, 124)
        Me.pnlLostPass.Visible = False
        '
        'llSendMail
        '
        Me.llSendMail.BackColor = System.Drawing.Color.White
        Me.llSendMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.llSendMail.Location = New System.Drawing.Point(1, 70)
        Me.llSendMail.Name = "llSendMail"
        Me.llSendMail.Size = New System.Drawing.Size(183, 30)
        Me.llSendMail.TabIndex = 7
        Me.llSendMail.Text = "I still do not remember it. Please send me a new one."
        Me.llSendMail.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.llSendMail.Visible = False
        '
        'bLostPassCancel
        '
        Me.bLostPassCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bLostPassCancel.BackColor = System.Drawing.Color.White
        Me.bLostPassCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.bLostPassCancel.Location = New System.Drawing.Point(41, 101)
        Me.bLostPassCancel.Name = "bLostPassCancel"
        Me.bLostPassCancel.Size = New System.Drawing.Size(50, 20)
        Me.bLostPassCancel.TabIndex = 4
        Me.bLostPassCancel.Text = "Cancel"
        '
        'lLostPass
        '
        Me.lLostPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lLostPass.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lLostPass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lLostPass.Location = New System.Drawing.Point(0, 0)
        Me.lLostPass.Name = "lLostPass"
        Me.lLostPass.Size = New System.Drawing.Size(184, 20)
        Me.lLostPass.Text = "Password recovery"
        Me.lLostPass.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bLostPass
        '
        Me.bLostPass.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bLostPass.BackColor = System.Drawing.Color.White
        Me.bLostPass.Location = New System.Drawing.Point(95, 101)
        Me.bLostPass.Name = "bLostPass"
        Me.bLostPass.Size = New System.Drawing.Size(50, 20)
        Me.bLostPass.TabIndex = 2
        Me.bLostPass.Text = "Send"
        '
        'tbMailLostPass
        '
        Me.tbMailLostPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbMailLostPass.Location = New System.Drawing.Point(2, 78)
        Me.tbMailLostPass.Name = "tbMailLostPass"
        Me.tbMailLostPass.Size = New System.Drawing.Size(181, 19)
        Me.tbMailLostPass.TabIndex = 1
        Me.tbMailLostPass.Text = "Enter your e-mail..."
        '
        'lLostPassText
        '
        Me.lLostPassText.BackColor = System.Drawing.Color.White
        Me.lLostPassText.ForeColor = System.Drawing.Color.Black
        Me.lLostPassText.Location = New System.Drawing.Point(3, 23)
        Me.lLostPassText.Name = "lLostPassText"
        Me.lLostPassText.Size = New System.Drawing.Size(180, 43)
        Me.lLostPassText.Text = "To recover your password, please type your or e-mail"
        Me.lLostPassText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bRegister
        '
        Me.bRegister.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bRegister.BackColor = System.Drawing.Color.White
        Me.bRegister.ForeColor = System.Drawing.Color.Black
        Me.bRegister.Location = New System.Drawing.Point(58, 20)
        Me.bRegister.Name = "bRegister"
        Me.bRegister.Size = New System.Drawing.Size(72, 20)
        Me.bRegister.TabIndex = 6
        Me.bRegister.Text = "Sign up"
        '
        'lErrorHeader
        '
        Me.lErrorHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lErrorHeader.BackColor = System.Drawing.Color.White
        Me.lErrorHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lErrorHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lErrorHeader.Location = New System.Drawing.Point(4, 0)
        Me.lErrorHeader.Name = "lErrorHeader"
        Me.lErrorHeader.Size = New System.Drawing.Size(219, 20)
        Me.lErrorHeader.Text = "Connectivity"
        '
        'RegisterPanel
        '
        Me.RegisterPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RegisterPanel.AutoScroll = True
        Me.RegisterPanel.BackColor = System.Drawing.Color.White
        Me.RegisterPanel.Controls.Add(Me.cbMails)
        Me.RegisterPanel.Controls.Add(Me.cbCountry)
        Me.RegisterPanel.Controls.Add(Me.RadioButtonSex2)
        Me.RegisterPanel.Controls.Add(Me.RadioButtonSex1)
        Me.RegisterPanel.Controls.Add(Me.llTerms)
        Me.RegisterPanel.Controls.Add(Me.Label13)
        Me.RegisterPanel.Controls.Add(Me.tbRDOBYear)
        Me.RegisterPanel.Controls.Add(Me.tbRDOBDay)
        Me.RegisterPanel.Controls.Add(Me.tbRDOBMonth)
        Me.RegisterPanel.Controls.Add(Me.bRRegister)
        Me.RegisterPanel.Controls.Add(Me.bRCancel)
        Me.RegisterPanel.Controls.Add(Me.pnlSeparator)
        Me.RegisterPanel.Controls.Add(Me.Label11)
        Me.RegisterPanel.Controls.Add(Me.Label8)
        Me.RegisterPanel.Controls.Add(Me.Label7)
        Me.RegisterPanel.Controls.Add(Me.tbRMail)
        Me.RegisterPanel.Controls.Add(Me.tbRPassConfirm)
        Me.RegisterPanel.Controls.Add(Me.Label4)
        Me.RegisterPanel.Controls.Add(Me.Label5)
        Me.RegisterPanel.Controls.Add(Me.tbRPass)
        Me.RegisterPanel.Controls.Add(Me.tbRUser)
        Me.RegisterPanel.Controls.Add(Me.Label6)
        Me.RegisterPanel.Controls.Add(Me.Label3)
        Me.RegisterPanel.Controls.Add(Me.Label14)
        Me.RegisterPanel.Controls.Add(Me.cbTerms)
        Me.RegisterPanel.Location = New System.Drawing.Point(2, 2)
        Me.RegisterPanel.Name = "RegisterPanel"
        Me.RegisterPanel.Size = New System.Drawing.Size(232, 285)
        '
        'cbMails
        '
        Me.cbMails.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.cbMails.ForeColor = System.Drawing.Color.Black
        Me.cbMails.Location = New System.Drawing.Point(4, 207)
        Me.cbMails.Name = "cbMails"
        Me.cbMails.Size = New System.Drawing.Size(210, 20)
        Me.cbMails.TabIndex = 10
        Me.cbMails.Text = "Notify me updates by email"
        '
        'cbCountry
        '
        Me.cbCountry.Items.Add("Afghanistan")
        Me.cbCountry.Items.Add("Åland Islands")
        Me.cbCountry.Items.Add("Albania")
        Me.cbCountry.Items.Add("Algeria")
        Me.cbCountry.Items.Add("American Samoa")
        Me.cbCountry.Items.Add("Andorra")
        Me.cbCountry.Items.Add("Angola")
        Me.cbCountry.Items.Add("Anguilla")
        Me.cbCountry.Items.Add("Antarctica")
        Me.cbCountry.Items.Add("Antigua and Barbuda")
        Me.cbCountry.Items.Add("Argentina")
        Me.cbCountry.Items.Add("Armenia")
        Me.cbCountry.Items.Add("Aruba")
        Me.cbCountry.Items.Add("Australia")
        Me.cbCountry.Items.Add("Austria")
        Me.cbCountry.Items.Add("Azerbaijan")
        Me.cbCountry.Items.Add("Bahamas")
        Me.cbCountry.Items.Add("Bahrain")
        Me.cbCountry.Items.Add("Bangladesh")
        Me.cbCountry.Items.Add("Barbados")
        Me.cbCountry.Items.Add("Belarus")
        Me.cbCountry.Items.Add("Belgium")
        Me.cbCountry.Items.Add("Belize")
        Me.cbCountry.Items.Add("Benin")
        Me.cbCountry.Items.Add("Bermuda")
        Me.cbCountry.Items.Add("Bhutan")
        Me.cbCountry.Items.Add("Bolivia")
        Me.cbCountry.Items.Add("Bosnia and Herzegovina")
        Me.cbCountry.Items.Add("Botswana")
        Me.cbCountry.Items.Add("Bouvet Island")
        Me.cbCountry.Items.Add("Brazil")
        Me.cbCountry.Items.Add("British Indian Ocean Territory")
        Me.cbCountry.Items.Add("Brunei Darussalam")
        Me.cbCountry.Items.Add("Bulgaria")
        Me.cbCountry.Items.Add("Burkina Faso")
        Me.cbCountry.Items.Add("Burundi")
        Me.cbCountry.Items.Add("Cambodia")
        Me.cbCountry.Items.Add("Cameroon")
        Me.cbCountry.Items.Add("Canada")
        Me.cbCountry.Items.Add("Cape Verde")
        Me.cbCountry.Items.Add("Cayman Islands")
        Me.cbCountry.Items.Add("Central African Republic")
        Me.cbCountry.Items.Add("Chad")
        Me.cbCountry.Items.Add("Chile")
        Me.cbCountry.Items.Add("China")
        Me.cbCountry.Items.Add("Christmas Island")
        Me.cbCountry.Items.Add("Cocos (Keeling), Islands")
        Me.cbCountry.Items.Add("Colombia")
        Me.cbCountry.Items.Add("Comoros")
        Me.cbCountry.Items.Add("Congo")
        Me.cbCountry.Items.Add("Congo, The Democratic Republic of the")
        Me.cbCountry.Items.Add("Cook Islands")
        Me.cbCountry.Items.Add("Costa Rica")
        Me.cbCountry.Items.Add("Côte D'Ivoire")
        Me.cbCountry.Items.Add("Croatia")
        Me.cbCountry.Items.Add("Cuba")
        Me.cbCountry.Items.Add("Cyprus")
        Me.cbCountry.Items.Add("Czech Republic")
        Me.cbCountry.Items.Add("Denmark")
        Me.cbCountry.Items.Add("Djibouti")
        Me.cbCountry.Items.Add("Dominica")
        Me.cbCountry.Items.Add("Dominican Republic")
        Me.cbCountry.Items.Add("Ecuador")
        Me.cbCountry.Items.Add("Egypt")
        Me.cbCountry.Items.Add("El Salvador")
        Me.cbCountry.Items.Add("Equatorial Guinea")
        Me.cbCountry.Items.Add("Eritrea")
        Me.cbCountry.Items.Add("Estonia")
        Me.cbCountry.Items.Add("Ethiopia")
        Me.cbCountry.Items.Add("Falkland Islands (Malvinas)")
        Me.cbCountry.Items.Add("Faroe Islands")
        Me.cbCountry.Items.Add("Fiji")
        Me.cbCountry.Items.Add("Finland")
        Me.cbCountry.Items.Add("France")
        Me.cbCountry.Items.Add("French Guiana")
        Me.cbCountry.Items.Add("French Polynesia")
        Me.cbCountry.Items.Add("French Southern Territories")
        Me.cbCountry.Items.Add("Gabon")
        Me.cbCountry.Items.Add("Gambia")
        Me.cbCountry.Items.Add("Georgia")
        Me.cbCountry.Items.Add("Germany")
        Me.cbCountry.Items.Add("Ghana")
        Me.cbCountry.Items.Add("Gibraltar")
        Me.cbCountry.Items.Add("Greece")
        Me.cbCountry.Items.Add("Greenland")
        Me.cbCountry.Items.Add("Grenada")
        Me.cbCountry.Items.Add("Guadeloupe")
        Me.cbCountry.Items.Add("Guam")
        Me.cbCountry.Items.Add("Guatemala")
        Me.cbCountry.Items.Add("Guernsey")
        Me.cbCountry.Items.Add("Guinea")
        Me.cbCountry.Items.Add("Guinea-Bissau")
        Me.cbCountry.Items.Add("Guyana")
        Me.cbCountry.Items.Add("Haiti")
        Me.cbCountry.Items.Add("Heard Island and Mcdonald Islands")
        Me.cbCountry.Items.Add("Holy See (Vatican City State)")
        Me.cbCountry.Items.Add("Honduras")
        Me.cbCountry.Items.Add("Hong Kong")
        Me.cbCountry.Items.Add("Hungary")
        Me.cbCountry.Items.Add("Iceland")
        Me.cbCountry.Items.Add("India")
        Me.cbCountry.Items.Add("Indonesia")
        Me.cbCountry.Items.Add("Iran, Islamic Republic of")
        Me.cbCountry.Items.Add("Iraq")
        Me.cbCountry.Items.Add("Ireland")
        Me.cbCountry.Items.Add("Isle of Man")
        Me.cbCountry.Items.Add("Israel")
        Me.cbCountry.Items.Add("Italy")
        Me.cbCountry.Items.Add("Jamaica")
        Me.cbCountry.Items.Add("Japan")
        Me.cbCountry.Items.Add("Jersey")
        Me.cbCountry.Items.Add("Jordan")
        Me.cbCountry.Items.Add("Kazakhstan")
        Me.cbCountry.Items.Add("Kenya")
        Me.cbCountry.Items.Add("Kiribati")
        Me.cbCountry.Items.Add("Korea, Democratic People's Republic of")
        Me.cbCountry.Items.Add("Korea, Republic of")
        Me.cbCountry.Items.Add("Kuwait")
        Me.cbCountry.Items.Add("Kyrgyzstan")
        Me.cbCountry.Items.Add("Lao People's Democratic Republic")
        Me.cbCountry.Items.Add("Latvia")
        Me.cbCountry.Items.Add("Lebanon")
        Me.cbCountry.Items.Add("Lesotho")
        Me.cbCountry.Items.Add("Liberia")
        Me.cbCountry.Items.Add("Libyan Arab Jamahiriya")
        Me.cbCountry.Items.Add("Liechtenstein")
        Me.cbCountry.Items.Add("Lithuania")
        Me.cbCountry.Items.Add("Luxembourg")
        Me.cbCountry.Items.Add("Macao")
        Me.cbCountry.Items.Add("Macedonia, The Former Yugoslav Republic of")
        Me.cbCountry.Items.Add("Madagascar")
        Me.cbCountry.Items.Add("Malawi")
        Me.cbCountry.Items.Add("Malaysia")
        Me.cbCountry.Items.Add("Maldives")
        Me.cbCountry.Items.Add("Mali")
        Me.cbCountry.Items.Add("Malta")
        Me.cbCountry.Items.Add("Marshall Islands")
        Me.cbCountry.Items.Add("Martinique")
        Me.cbCountry.Items.Add("Mauritania")
        Me.cbCountry.Items.Add("Mauritius")
        Me.cbCountry.Items.Add("Mayotte")
        Me.cbCountry.Items.Add("Mexico")
        Me.cbCountry.Items.Add("Micronesia, Federated States of")
        Me.cbCountry.Items.Add("Moldova")
        Me.cbCountry.Items.Add("Monaco")
        Me.cbCountry.Items.Add("Mongolia")
        Me.cbCountry.Items.Add("Montenegro")
        Me.cbCountry.Items.Add("Montserrat")
        Me.cbCountry.Items.Add("Morocco")
        Me.cbCountry.Items.Add("Mozambique")
        Me.cbCountry.Items.Add("Myanmar")
        Me.cbCountry.Items.Add("Namibia")
        Me.cbCountry.Items.Add("Nauru")
        Me.cbCountry.Items.Add("Nepal")
        Me.cbCountry.Items.Add("Netherlands")
        Me.cbCountry.Items.Add("Netherlands Antilles")
        Me.cbCountry.Items.Add("New Caledonia")
        Me.cbCountry.Items.Add("New Zealand")
        Me.cbCountry.Items.Add("Nicaragua")
        Me.cbCountry.Items.Add("Niger")
        Me.cbCountry.Items.Add("Nigeria")
        Me.cbCountry.Items.Add("Niue")
        Me.cbCountry.Items.Add("Norfolk Island")
        Me.cbCountry.Items.Add("Northern Mariana Islands")
        Me.cbCountry.Items.Add("Norway")
        Me.cbCountry.Items.Add("Oman")
        Me.cbCountry.Items.Add("Pakistan")
        Me.cbCountry.Items.Add("Palau")
        Me.cbCountry.Items.Add("Palestinian Territory, Occupied")
        Me.cbCountry.Items.Add("Panama")
        Me.cbCountry.Items.Add("Papua New Guinea")
        Me.cbCountry.Items.Add("Paraguay")
        Me.cbCountry.Items.Add("Peru")
        Me.cbCountry.Items.Add("Philippines")
        Me.cbCountry.Items.Add("Pitcairn")
        Me.cbCountry.Items.Add("Poland")
        Me.cbCountry.Items.Add("Portugal")
        Me.cbCountry.Items.Add("Puerto Rico")
        Me.cbCountry.Items.Add("Qatar")
        Me.cbCountry.Items.Add("Réunion")
        Me.cbCountry.Items.Add("Romania")
        Me.cbCountry.Items.Add("Russian Federation")
        Me.cbCountry.Items.Add("Rwanda")
        Me.cbCountry.Items.Add("Saint Barthélemy")
        Me.cbCountry.Items.Add("Saint Helena")
        Me.cbCountry.Items.Add("Saint Kitts and Nevis")
        Me.cbCountry.Items.Add("Saint Lucia")
        Me.cbCountry.Items.Add("Saint Martin")
        Me.cbCountry.Items.Add("Saint Pierre and Miquelon")
        Me.cbCountry.Items.Add("Saint Vincent and the Grenadines")
        Me.cbCountry.Items.Add("Samoa")
        Me.cbCountry.Items.Add("San Marino")
        Me.cbCountry.Items.Add("Sao Tome and Principe")
        Me.cbCountry.Items.Add("Saudi Arabia")
        Me.cbCountry.Items.Add("Senegal")
        Me.cbCountry.Items.Add("Serbia")
        Me.cbCountry.Items.Add("Seychelles")
        Me.cbCountry.Items.Add("Sierra Leone")
        Me.cbCountry.Items.Add("Singapore")
        Me.cbCountry.Items.Add("Slovakia")
        Me.cbCountry.Items.Add("Slovenia")
        Me.cbCountry.Items.Add("Solomon Islands")
        Me.cbCountry.Items.Add("Somalia")
        Me.cbCountry.Items.Add("South Africa")
        Me.cbCountry.Items.Add("South Georgia and the South Sandwich Islands")
        Me.cbCountry.Items.Add("Spain")
        Me.cbCountry.Items.Add("Sri Lanka")
        Me.cbCountry.Items.Add("Sudan")
        Me.cbCountry.Items.Add("Suriname")
        Me.cbCountry.Items.Add("Svalbard and Jan Mayen")
        Me.cbCountry.Items.Add("Swaziland")
        Me.cbCountry.Items.Add("Sweden")
        Me.cbCountry.Items.Add("Switzerland")
        Me.cbCountry.Items.Add("Syrian Arab Republic")
        Me.cbCountry.Items.Add("Taiwan, Province of China")
        Me.cbCountry.Items.Add("Tajikistan")
        Me.cbCountry.Items.Add("Tanzania, United Republic of")
        Me.cbCountry.Items.Add("Thailand")
        Me.cbCountry.Items.Add("Timor-Leste")
        Me.cbCountry.Items.Add("Togo")
        Me.cbCountry.Items.Add("Tokelau")
        Me.cbCountry.Items.Add("Tonga")
        Me.cbCountry.Items.Add("Trinidad and Tobago")
        Me.cbCountry.Items.Add("Tunisia")
        Me.cbCountry.Items.Add("Turkey")
        Me.cbCountry.Items.Add("Turkmenistan")
        Me.cbCountry.Items.Add("Turks and Caicos Islands")
        Me.cbCountry.Items.Add("Tuvalu")
        Me.cbCountry.Items.Add("Uganda")
        Me.cbCountry.Items.Add("Ukraine")
        Me.cbCountry.Items.Add("United Arab Emirates")
        Me.cbCountry.Items.Add("United Kingdom")
        Me.cbCountry.Items.Add("United States")
        Me.cbCountry.Items.Add("United States Minor Outlying Islands")
        Me.cbCountry.Items.Add("Uruguay")
        Me.cbCountry.Items.Add("Uzbekistan")
        Me.cbCountry.Items.Add("Vanuatu")
        Me.cbCountry.Items.Add("Venezuela")
        Me.cbCountry.Items.Add("Viet Nam")
        Me.cbCountry.Items.Add("Virgin Islands, British")
        Me.cbCountry.Items.Add("Virgin Islands, U.S.")
        Me.cbCountry.Items.Add("Wallis and Futuna")
        Me.cbCountry.Items.Add("Western Sahara")
        Me.cbCountry.Items.Add("Yemen")
        Me.cbCountry.Items.Add("Zambia")
        Me.cbCountry.Items.Add("Zimbabwe")
        Me.cbCountry.Location = New System.Drawing.Point(70, 129)
        Me.cbCountry.Name = "cbCountry"
        Me.cbCountry.Size = New System.Drawing.Size(155, 22)
        Me.cbCountry.TabIndex = 4
        '
        'RadioButtonSex2
        '
        Me.RadioButtonSex2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonSex2.Location = New System.Drawing.Point(137, 182)
        Me.RadioButtonSex2.Name = "RadioButtonSex2"
        Me.RadioButtonSex2.Size = New System.Drawing.Size(62, 20)
        Me.RadioButtonSex2.TabIndex = 9
        Me.RadioButtonSex2.Text = "female"
        '
        'RadioButtonSex1
        '
        Me.RadioButtonSex1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonSex1.Location = New System.Drawing.Point(70, 182)
        Me.RadioButtonSex1.Name = "RadioButtonSex1"
        Me.RadioButtonSex1.Size = New System.Drawing.Size(62, 20)
        Me.RadioButtonSex1.TabIndex = 8
        Me.RadioButtonSex1.Text = "male"
        '
        'llTerms
        '
        Me.llTerms.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.llTerms.Location = New System.Drawing.Point(96, 234)
        Me.llTerms.Name = "llTerms"
        Me.llTerms.Size = New System.Drawing.Size(129, 20)
        Me.llTerms.TabIndex = 12
        Me.llTerms.Text = "legal conditions"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(166, 235)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 15)
        Me.Label13.Text = "and"
        Me.Label13.Visible = False
        '
        'tbRDOBYear
        '
        Me.tbRDOBYear.BackColor = System.Drawing.Color.White
        Me.tbRDOBYear.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRDOBYear.ForeColor = System.Drawing.Color.Black
        Me.tbRDOBYear.Location = New System.Drawing.Point(70, 156)
        Me.tbRDOBYear.MaxLength = 4
        Me.tbRDOBYear.Name = "tbRDOBYear"
        Me.tbRDOBYear.Size = New System.Drawing.Size(35, 19)
        Me.tbRDOBYear.TabIndex = 5
        Me.tbRDOBYear.Text = "yyyy"
        '
        'tbRDOBDay
        '
        Me.tbRDOBDay.BackColor = System.Drawing.Color.White
        Me.tbRDOBDay.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRDOBDay.ForeColor = System.Drawing.Color.Black
        Me.tbRDOBDay.Location = New System.Drawing.Point(137, 156)
        Me.tbRDOBDay.MaxLength = 2
        Me.tbRDOBDay.Name = "tbRDOBDay"
        Me.tbRDOBDay.Size = New System.Drawing.Size(22, 19)
        Me.tbRDOBDay.TabIndex = 7
        Me.tbRDOBDay.Text = "dd"
        '
        'tbRDOBMonth
        '
        Me.tbRDOBMonth.BackColor = System.Drawing.Color.White
        Me.tbRDOBMonth.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRDOBMonth.ForeColor = System.Drawing.Color.Black
        Me.tbRDOBMonth.Location = New System.Drawing.Point(110, 156)
        Me.tbRDOBMonth.MaxLength = 2
        Me.tbRDOBMonth.Name = "tbRDOBMonth"
        Me.tbRDOBMonth.Size = New System.Drawing.Size(22, 19)
        Me.tbRDOBMonth.TabIndex = 6
        Me.tbRDOBMonth.Text = "mm"
        '
        'bRRegister
        '
        Me.bRRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRRegister.BackColor = System.Drawing.Color.White
        Me.bRRegister.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.bRRegister.ForeColor = System.Drawing.Color.Black
        Me.bRRegister.Location = New System.Drawing.Point(165, 259)
        Me.bRRegister.Name = "bRRegister"
        Me.bRRegister.Size = New System.Drawing.Size(60, 20)
        Me.bRRegister.TabIndex = 13
        Me.bRRegister.Text = "Sign up"
        '
        'bRCancel
        '
        Me.bRCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRCancel.BackColor = System.Drawing.Color.White
        Me.bRCancel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.bRCancel.ForeColor = System.Drawing.Color.Black
        Me.bRCancel.Location = New System.Drawing.Point(113, 259)
        Me.bRCancel.Name = "bRCancel"
        Me.bRCancel.Size = New System.Drawing.Size(48, 20)
        Me.bRCancel.TabIndex = 14
        Me.bRCancel.Text = "Cancel"
        '
        'pnlSeparator
        '
        Me.pnlSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSeparator.Location = New System.Drawing.Point(0, 23)
        Me.pnlSeparator.Name = "pnlSeparator"
        Me.pnlSeparator.Size = New System.Drawing.Size(232, 3)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(4, 182)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 20)
        Me.Label11.Text = "Gender"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(4, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 20)
        Me.Label8.Text = "Birth date"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 20)
        Me.Label7.Text = "e-mail"
        '
        'tbRMail
        '
        Me.tbRMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRMail.BackColor = System.Drawing.Color.White
        Me.tbRMail.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRMail.ForeColor = System.Drawing.Color.Black
        Me.tbRMail.Location = New System.Drawing.Point(70, 57)
        Me.tbRMail.MaxLength = 255
        Me.tbRMail.Name = "tbRMail"
        Me.tbRMail.Size = New System.Drawing.Size(155, 19)
        Me.tbRMail.TabIndex = 1
        '
        'tbRPassConfirm
        '
        Me.tbRPassConfirm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRPassConfirm.BackColor = System.Drawing.Color.White
        Me.tbRPassConfirm.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRPassConfirm.ForeColor = System.Drawing.Color.Black
        Me.tbRPassConfirm.Location = New System.Drawing.Point(70, 105)
        Me.tbRPassConfirm.MaxLength = 100
        Me.tbRPassConfirm.Name = "tbRPassConfirm"
        Me.tbRPassConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbRPassConfirm.Size = New System.Drawing.Size(155, 19)
        Me.tbRPassConfirm.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(4, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 20)
        Me.Label4.Text = "Password"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(4, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 20)
        Me.Label5.Text = "Username"
        '
        'tbRPass
        '
        Me.tbRPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRPass.BackColor = System.Drawing.Color.White
        Me.tbRPass.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRPass.ForeColor = System.Drawing.Color.Black
        Me.tbRPass.Location = New System.Drawing.Point(70, 81)
        Me.tbRPass.MaxLength = 100
        Me.tbRPass.Name = "tbRPass"
        Me.tbRPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbRPass.Size = New System.Drawing.Size(155, 19)
        Me.tbRPass.TabIndex = 2
        '
        'tbRUser
        '
        Me.tbRUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRUser.BackColor = System.Drawing.Color.White
        Me.tbRUser.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRUser.ForeColor = System.Drawing.Color.Black
        Me.tbRUser.Location = New System.Drawing.Point(70, 33)
        Me.tbRUser.MaxLength = 100
        Me.tbRUser.Name = "tbRUser"
        Me.tbRUser.Size = New System.Drawing.Size(155, 19)
        Me.tbRUser.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(4, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 20)
        Me.Label6.Text = "Confirm pw"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(4, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 20)
        Me.Label3.Text = "Sign up"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(4, 133)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 20)
        Me.Label14.Text = "Country"
        '
        'cbTerms
        '
        Me.cbTerms.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.cbTerms.ForeColor = System.Drawing.Color.Black
        Me.cbTerms.Location = New System.Drawing.Point(4, 231)
        Me.cbTerms.Name = "cbTerms"
        Me.cbTerms.Size = New System.Drawing.Size(210, 20)
        Me.cbTerms.TabIndex = 11
        Me.cbTerms.Text = "I agree to the"
        '
        'pnlRConfirm
        '
        Me.pnlRConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRConfirm.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlRConfirm.Controls.Add(Me.Panel6)
        Me.pnlRConfirm.Location = New System.Drawing.Point(13, 103)
        Me.pnlRConfirm.Name = "pnlRConfirm"
        Me.pnlRConfirm.Size = New System.Drawing.Size(210, 82)
        Me.pnlRConfirm.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.bRConfirmYes)
        Me.Panel6.Controls.Add(Me.bRConfirmNo)
        Me.Panel6.Controls.Add(Me.tbRConfirm)
        Me.Panel6.Controls.Add(Me.lbRConfirm)
        Me.Panel6.Location = New System.Drawing.Point(2, 2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(206, 78)
        '
        'bRConfirmYes
        '
        Me.bRConfirmYes.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bRConfirmYes.BackColor = System.Drawing.Color.White
        Me.bRConfirmYes.ForeColor = System.Drawing.Color.Black
        Me.bRConfirmYes.Location = New System.Drawing.Point(158, 55)
        Me.bRConfirmYes.Name = "bRConfirmYes"
        Me.bRConfirmYes.Size = New System.Drawing.Size(40, 20)
        Me.bRConfirmYes.TabIndex = 1
        Me.bRConfirmYes.Text = "Yes"
        '
        'bRConfirmNo
        '
        Me.bRConfirmNo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bRConfirmNo.BackColor = System.Drawing.Color.White
        Me.bRConfirmNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.bRConfirmNo.ForeColor = System.Drawing.Color.Black
        Me.bRConfirmNo.Location = New System.Drawing.Point(114, 55)
        Me.bRConfirmNo.Name = "bRConfirmNo"
        Me.bRConfirmNo.Size = New System.Drawing.Size(40, 20)
        Me.bRConfirmNo.TabIndex = 0
        Me.bRConfirmNo.Text = "No"
        '
        'tbRConfirm
        '
        Me.tbRConfirm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRConfirm.BackColor = System.Drawing.Color.White
        Me.tbRConfirm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbRConfirm.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.tbRConfirm.ForeColor = System.Drawing.Color.Black
        Me.tbRConfirm.HideSelection = False
        Me.tbRConfirm.Location = New System.Drawing.Point(4, 19)
        Me.tbRConfirm.Multiline = True
        Me.tbRConfirm.Name = "tbRConfirm"
        Me.tbRConfirm.Size = New System.Drawing.Size(198, 39)
        Me.tbRConfirm.TabIndex = 41
        Me.tbRConfirm.TabStop = False
        Me.tbRConfirm.Text = "Esto es un error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "second line" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5"
        '
        'lbRConfirm
        '
        Me.lbRConfirm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRConfirm.BackColor = System.Drawing.Color.White
        Me.lbRConfirm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbRConfirm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lbRConfirm.Location = New System.Drawing.Point(4, 0)
        Me.lbRConfirm.Name = "lbRConfirm"
        Me.lbRConfirm.Size = New System.Drawing.Size(202, 20)
        Me.lbRConfirm.Text = "Is the data correct?"
        '
        'pnlListSelection
        '
        Me.pnlListSelection.BackColor = System.Drawing.Color.Black
        Me.pnlListSelection.Controls.Add(Me.pbListSelect4)
        Me.pnlListSelection.Controls.Add(Me.pbListSelect3)
        Me.pnlListSelection.Controls.Add(Me.pbListSelect2)
        Me.pnlListSelection.Controls.Add(Me.pbListSelect1)
        Me.pnlListSelection.Location = New System.Drawing.Point(3, 2)
        Me.pnlListSelection.Name = "pnlListSelection"
        Me.pnlListSelection.Size = New System.Drawing.Size(17, 75)
        Me.pnlListSelection.Visible = False
        '
        'pbListSelect4
        '
        Me.pbListSelect4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pbListSelect4.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pbListSelect4.Location = New System.Drawing.Point(0, 60)
        Me.pbListSelect4.Name = "pbListSelect4"
        Me.pbListSelect4.Size = New System.Drawing.Size(17, 15)
        Me.pbListSelect4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pbListSelect3
        '
        Me.pbListSelect3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pbListSelect3.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pbListSelect3.Location = New System.Drawing.Point(0, 40)
        Me.pbListSelect3.Name = "pbListSelect3"
        Me.pbListSelect3.Size = New System.Drawing.Size(17, 15)
        Me.pbListSelect3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pbListSelect2
        '
        Me.pbListSelect2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbListSelect2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pbListSelect2.Location = New System.Drawing.Point(0, 20)
        Me.pbListSelect2.Name = "pbListSelect2"
        Me.pbListSelect2.Size = New System.Drawing.Size(17, 15)
        Me.pbListSelect2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pbListSelect1
        '
        Me.pbListSelect1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pbListSelect1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pbListSelect1.Location = New System.Drawing.Point(0, 0)
        Me.pbListSelect1.Name = "pbListSelect1"
        Me.pbListSelect1.Size = New System.Drawing.Size(17, 15)
        Me.pbListSelect1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ilFavBG
        '
        Me.ilFavBG.ImageSize = New System.Drawing.Size(110, 31)
        Me.ilFavBG.Images.Clear()
        Me.ilFavBG.Images.Add(CType(resources.GetObject("resource31"), System.Drawing.Image))
        Me.ilFavBG.Images.Add(CType(resources.GetObject("resource32"), System.Drawing.Image))
        Me.ilFavBG.Images.Add(CType(resources.GetObject("resource33"), System.Drawing.Image))
        '
        'tmrCheckUpdates
        '
        Me.tmrCheckUpdates.Interval = 60000
        '
        'pnlLogin
        '
        Me.pnlLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlLogin.Controls.Add(Me.pnlLoginForm)
        Me.pnlLogin.Controls.Add(Me.pnlLostPass)
        Me.pnlLogin.Location = New System.Drawing.Point(27, 5)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(190, 128)
        Me.pnlLogin.Visible = False
        '
        'pnlLoginRegister
        '
        Me.pnlLoginRegister.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoginRegister.AutoScroll = True
        Me.pnlLoginRegister.BackColor = System.Drawing.Color.Black
        Me.pnlLoginRegister.Controls.Add(Me.pnlSignUpForm)
        Me.pnlLoginRegister.Controls.Add(Me.pnlLogin)
        Me.pnlLoginRegister.Controls.Add(Me.pnlLoginError)
        Me.pnlLoginRegister.Controls.Add(Me.pnlSignUp)
        Me.pnlLoginRegister.Location = New System.Drawing.Point(0, 0)
        Me.pnlLoginRegister.Name = "pnlLoginRegister"
        Me.pnlLoginRegister.Size = New System.Drawing.Size(240, 293)
        '
        'pnlLoginError
        '
        Me.pnlLoginError.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoginError.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlLoginError.Controls.Add(Me.Panel3)
        Me.pnlLoginError.Location = New System.Drawing.Point(5, 98)
        Me.pnlLoginError.Name = "pnlLoginError"
        Me.pnlLoginError.Size = New System.Drawing.Size(230, 80)
        Me.pnlLoginError.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.btnRetryYes)
        Me.Panel3.Controls.Add(Me.btnRetryNo)
        Me.Panel3.Controls.Add(Me.bErrorOK)
        Me.Panel3.Controls.Add(Me.lErrorHeader)
        Me.Panel3.Controls.Add(Me.tbAdditionalCosts)
        Me.Panel3.Controls.Add(Me.tbErrorMessage)
        Me.Panel3.Location = New System.Drawing.Point(2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(226, 76)
        '
        'btnRetryYes
        '
        Me.btnRetryYes.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnRetryYes.BackColor = System.Drawing.Color.White
        Me.btnRetryYes.ForeColor = System.Drawing.Color.Black
        Me.btnRetryYes.Location = New System.Drawing.Point(182, 54)
        Me.btnRetryYes.Name = "btnRetryYes"
        Me.btnRetryYes.Size = New System.Drawing.Size(40, 20)
        Me.btnRetryYes.TabIndex = 4
        Me.btnRetryYes.Text = "Yes"
        Me.btnRetryYes.Visible = False
        '
        'btnRetryNo
        '
        Me.btnRetryNo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnRetryNo.BackColor = System.Drawing.Color.White
        Me.btnRetryNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnRetryNo.ForeColor = System.Drawing.Color.Black
        Me.btnRetryNo.Location = New System.Drawing.Point(135, 54)
        Me.btnRetryNo.Name = "btnRetryNo"
        Me.btnRetryNo.Size = New System.Drawing.Size(40, 20)
        Me.btnRetryNo.TabIndex = 5
        Me.btnRetryNo.Text = "No"
        Me.btnRetryNo.Visible = False
        '
        'bErrorOK
        '
        Me.bErrorOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bErrorOK.BackColor = System.Drawing.Color.White
        Me.bErrorOK.ForeColor = System.Drawing.Color.Black
        Me.bErrorOK.Location = New System.Drawing.Point(182, 54)
        Me.bErrorOK.Name = "bErrorOK"
        Me.bErrorOK.Size = New System.Drawing.Size(40, 20)
        Me.bErrorOK.TabIndex = 2
        Me.bErrorOK.Text = "OK"
        '
        'tbAdditionalCosts
        '
        Me.tbAdditionalCosts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAdditionalCosts.BackColor = System.Drawing.Color.White
        Me.tbAdditionalCosts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbAdditionalCosts.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Italic)
        Me.tbAdditionalCosts.ForeColor = System.Drawing.Color.Black
        Me.tbAdditionalCosts.Location = New System.Drawing.Point(5, 34)
        Me.tbAdditionalCosts.Multiline = True
        Me.tbAdditionalCosts.Name = "tbAdditionalCosts"
        Me.tbAdditionalCosts.Size = New System.Drawing.Size(217, 42)
        Me.tbAdditionalCosts.TabIndex = 6
        Me.tbAdditionalCosts.TabStop = False
        Me.tbAdditionalCosts.Text = "(additional costs may be charged" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by your mobile operator)"
        Me.tbAdditionalCosts.Visible = False
        '
        'tbErrorMessage
        '
        Me.tbErrorMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbErrorMessage.BackColor = System.Drawing.Color.White
        Me.tbErrorMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbErrorMessage.ForeColor = System.Drawing.Color.Black
        Me.tbErrorMessage.Location = New System.Drawing.Point(2, 18)
        Me.tbErrorMessage.Multiline = True
        Me.tbErrorMessage.Name = "tbErrorMessage"
        Me.tbErrorMessage.Size = New System.Drawing.Size(222, 34)
        Me.tbErrorMessage.TabIndex = 3
        Me.tbErrorMessage.TabStop = False
        Me.tbErrorMessage.Text = "Esto es un error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "second line"
        '
        'pnlSignUp
        '
        Me.pnlSignUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSignUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSignUp.Controls.Add(Me.Panel5)
        Me.pnlSignUp.Location = New System.Drawing.Point(27, 137)
        Me.pnlSignUp.Name = "pnlSignUp"
        Me.pnlSignUp.Size = New System.Drawing.Size(190, 48)
        Me.pnlSignUp.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.bRegister)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Location = New System.Drawing.Point(2, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(186, 44)
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(0, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(183, 20)
        Me.Label12.Text = "Sign up for theNorraria"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlSignUpForm
        '
        Me.pnlSignUpForm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSignUpForm.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSignUpForm.Controls.Add(Me.pnlRConfirm)
        Me.pnlSignUpForm.Controls.Add(Me.pnlTerms)
        Me.pnlSignUpForm.Controls.Add(Me.RegisterPanel)
        Me.pnlSignUpForm.Location = New System.Drawing.Point(2, 2)
        Me.pnlSignUpForm.Name = "pnlSignUpForm"
        Me.pnlSignUpForm.Size = New System.Drawing.Size(236, 289)
        Me.pnlSignUpForm.Visible = False
        '
        'pnlTerms
        '
        Me.pnlTerms.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTerms.AutoScroll = True
        Me.pnlTerms.BackColor = System.Drawing.Color.White
        Me.pnlTerms.Controls.Add(Me.Panel4)
        Me.pnlTerms.Controls.Add(Me.bRTermsBack)
        Me.pnlTerms.Controls.Add(Me.Browser)
        Me.pnlTerms.Controls.Add(Me.Label10)
        Me.pnlTerms.Location = New System.Drawing.Point(2, 2)
        Me.pnlTerms.Name = "pnlTerms"
        Me.pnlTerms.Size = New System.Drawing.Size(232, 285)
        Me.pnlTerms.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(0, 23)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(232, 3)
        '
        'bRTermsBack
        '
        Me.bRTermsBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRTermsBack.BackColor = System.Drawing.Color.White
        Me.bRTermsBack.ForeColor = System.Drawing.Color.Black
        Me.bRTermsBack.Location = New System.Drawing.Point(174, 262)
        Me.bRTermsBack.Name = "bRTermsBack"
        Me.bRTermsBack.Size = New System.Drawing.Size(55, 20)
        Me.bRTermsBack.TabIndex = 0
        Me.bRTermsBack.Text = "OK"
        '
        'Browser
        '
        Me.Browser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Browser.Location = New System.Drawing.Point(3, 29)
        Me.Browser.Name = "Browser"
        Me.Browser.Size = New System.Drawing.Size(226, 230)
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(229, 20)
        Me.Label10.Text = "Terms of Use"
        '
        'tmrBannerActivation
        '
        Me.tmrBannerActivation.Interval = 600000
        '
        'tmrStats
        '
        Me.tmrStats.Enabled = True
        Me.tmrStats.Interval = 60000
        '
        'pnlInput
        '
        Me.pnlInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInput.BackColor = System.Drawing.Color.Black
        Me.pnlInput.Controls.Add(Me.bKey)
        Me.pnlInput.Location = New System.Drawing.Point(0, 266)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(240, 27)
        Me.pnlInput.Visible = False
        '
        'bKey
        '
        Me.bKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bKey.BackColor = System.Drawing.Color.Black
        Me.bKey.ForeColor = System.Drawing.Color.Silver
        Me.bKey.Location = New System.Drawing.Point(207, 5)
        Me.bKey.Name = "bKey"
        Me.bKey.Size = New System.Drawing.Size(29, 20)
        Me.bKey.TabIndex = 0
        Me.bKey.Text = "Key"
        '
        'tmrLowFramerateOSD
        '
        Me.tmrLowFramerateOSD.Interval = 2000
        '
        'tmrOSD2Animation
        '
        Me.tmrOSD2Animation.Interval = 500
        '
        'ilIconsSquare
        '
        Me.ilIconsSquare.Images.Clear()
        Me.ilIconsSquare.Images.Add(CType(resources.GetObject("resource34"), System.Drawing.Image))
        Me.ilIconsSquare.Images.Add(CType(resources.GetObject("resource35"), System.Drawing.Image))
        '
        'tmrTimeout
        '
        Me.tmrTimeout.Interval = 1000
        '
        'Norraria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 293)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlSysMenu)
        Me.Controls.Add(Me.pnlListSelection)
        Me.Controls.Add(Me.pnlLoginRegister)
        Me.Controls.Add(Me.OSD1)
        Me.Controls.Add(Me.OSD2)
        Me.Controls.Add(Me.pbMiniIcon)
        Me.Controls.Add(Me.pnlDummyBar)
        Me.Controls.Add(Me.pnlInput)
        Me.Controls.Add(Me.AxWMP2)
        Me.Controls.Add(Me.AxWMP1)
        Me.Controls.Add(Me.pnlBanner)
        Me.Controls.Add(Me.pnlFavs)
        Me.ForeColor = System.Drawing.Color.White
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Norraria"
        Me.Text = "theNorraria"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlFavs.ResumeLayout(False)
        Me.pnlDummyBar.ResumeLayout(False)
        Me.pnlSysMenu.ResumeLayout(False)
        Me.pnlBanner.ResumeLayout(False)
        Me.pnlLoginForm.ResumeLayout(False)
        Me.pnlLostPass.ResumeLayout(False)
        Me.RegisterPanel.ResumeLayout(False)
        Me.pnlRConfirm.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.pnlListSelection.ResumeLayout(False)
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLoginRegister.ResumeLayout(False)
        Me.pnlLoginError.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlSignUp.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlSignUpForm.ResumeLayout(False)
        Me.pnlTerms.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
