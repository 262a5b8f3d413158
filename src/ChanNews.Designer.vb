<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChanNews
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.PBProfile = New System.Windows.Forms.PictureBox
        Me.PBSelection = New System.Windows.Forms.PictureBox
        Me.PBBack = New System.Windows.Forms.PictureBox
        Me.PBNews = New System.Windows.Forms.PictureBox
        Me.PBHelpAbout = New System.Windows.Forms.PictureBox
        Me.PBShare = New System.Windows.Forms.PictureBox
        Me.Browser = New System.Windows.Forms.WebBrowser
        Me.pnlShare = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tbFriendName = New System.Windows.Forms.TextBox
        Me.bMail = New System.Windows.Forms.Button
        Me.bSMS = New System.Windows.Forms.Button
        Me.bBeam = New System.Windows.Forms.Button
        Me.bShare = New System.Windows.Forms.Button
        Me.tbTo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lShare = New System.Windows.Forms.Label
        Me.LaunchWebTimer = New System.Windows.Forms.Timer
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnlMessage = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.bMessageNo = New System.Windows.Forms.Button
        Me.bMessageYes = New System.Windows.Forms.Button
        Me.bMessageOK = New System.Windows.Forms.Button
        Me.tbErrorMessage = New System.Windows.Forms.TextBox
        Me.lErrorHeader = New System.Windows.Forms.Label
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.bKey = New System.Windows.Forms.Button
        Me.LaunchWebTimer2 = New System.Windows.Forms.Timer
        Me.pnlProfile = New System.Windows.Forms.Panel
        Me.llChangeName = New System.Windows.Forms.LinkLabel
        Me.llChangePass = New System.Windows.Forms.LinkLabel
        Me.llChangeMail = New System.Windows.Forms.LinkLabel
        Me.cbOptionRandom = New System.Windows.Forms.CheckBox
        Me.lCurrentMail = New System.Windows.Forms.Label
        Me.lCurrentPass = New System.Windows.Forms.Label
        Me.lCurrentName = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tbNewMail = New System.Windows.Forms.TextBox
        Me.tbNewPass = New System.Windows.Forms.TextBox
        Me.tbNewName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lProfilePass = New System.Windows.Forms.Label
        Me.lName = New System.Windows.Forms.Label
        Me.pnlSeparator = New System.Windows.Forms.Panel
        Me.lProfileName = New System.Windows.Forms.Label
        Me.pnlBrowser = New System.Windows.Forms.Panel
        Me.lBrowser = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PBBetaArea = New System.Windows.Forms.PictureBox
        Me.pnlMenu.SuspendLayout()
        Me.pnlShare.SuspendLayout()
        Me.pnlMessage.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlProfile.SuspendLayout()
        Me.pnlBrowser.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenu
        '
        Me.pnlMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.HotTrack
        Me.pnlMenu.Controls.Add(Me.PBBetaArea)
        Me.pnlMenu.Controls.Add(Me.PBProfile)
        Me.pnlMenu.Controls.Add(Me.PBSelection)
        Me.pnlMenu.Controls.Add(Me.PBBack)
        Me.pnlMenu.Controls.Add(Me.PBNews)
        Me.pnlMenu.Controls.Add(Me.PBHelpAbout)
        Me.pnlMenu.Controls.Add(Me.PBShare)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 241)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(240, 53)
        '
        'PBProfile
        '
        Me.PBProfile.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBProfile.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBProfile.Location = New System.Drawing.Point(122, 4)
        Me.PBProfile.Name = "PBProfile"
        Me.PBProfile.Size = New System.Drawing.Size(37, 49)
        Me.PBProfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelection
        '
        Me.PBSelection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelection.Enabled = False
        Me.PBSelection.Location = New System.Drawing.Point(82, 0)
        Me.PBSelection.Name = "PBSelection"
        Me.PBSelection.Size = New System.Drawing.Size(30, 4)
        '
        'PBBack
        '
        Me.PBBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBack.Location = New System.Drawing.Point(202, 4)
        Me.PBBack.Name = "PBBack"
        Me.PBBack.Size = New System.Drawing.Size(37, 49)
        Me.PBBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBNews
        '
        Me.PBNews.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBNews.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBNews.Location = New System.Drawing.Point(42, 4)
        Me.PBNews.Name = "PBNews"
        Me.PBNews.Size = New System.Drawing.Size(37, 49)
        Me.PBNews.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBHelpAbout
        '
        Me.PBHelpAbout.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBHelpAbout.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBHelpAbout.Location = New System.Drawing.Point(82, 4)
        Me.PBHelpAbout.Name = "PBHelpAbout"
        Me.PBHelpAbout.Size = New System.Drawing.Size(37, 49)
        Me.PBHelpAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBShare
        '
        Me.PBShare.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBShare.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBShare.Location = New System.Drawing.Point(162, 4)
        Me.PBShare.Name = "PBShare"
        Me.PBShare.Size = New System.Drawing.Size(37, 49)
        Me.PBShare.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Browser
        '
        Me.Browser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Browser.Location = New System.Drawing.Point(0, 29)
        Me.Browser.Name = "Browser"
        Me.Browser.Size = New System.Drawing.Size(240, 212)
        '
        'pnlShare
        '
        Me.pnlShare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlShare.AutoScroll = True
        Me.pnlShare.BackColor = System.Drawing.Color.White
        Me.pnlShare.Controls.Add(Me.Panel5)
        Me.pnlShare.Controls.Add(Me.tbFriendName)
        Me.pnlShare.Controls.Add(Me.bMail)
        Me.pnlShare.Controls.Add(Me.bSMS)
        Me.pnlShare.Controls.Add(Me.bBeam)
        Me.pnlShare.Controls.Add(Me.bShare)
        Me.pnlShare.Controls.Add(Me.tbTo)
        Me.pnlShare.Controls.Add(Me.Label1)
        Me.pnlShare.Controls.Add(Me.lShare)
        Me.pnlShare.Location = New System.Drawing.Point(0, 0)
        Me.pnlShare.Name = "pnlShare"
        Me.pnlShare.Size = New System.Drawing.Size(240, 241)
        Me.pnlShare.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(0, 23)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(240, 3)
        '
        'tbFriendName
        '
        Me.tbFriendName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFriendName.Location = New System.Drawing.Point(3, 187)
        Me.tbFriendName.MaxLength = 100
        Me.tbFriendName.Name = "tbFriendName"
        Me.tbFriendName.Size = New System.Drawing.Size(151, 21)
        Me.tbFriendName.TabIndex = 4
        Me.tbFriendName.Text = "Your friend's name"
        Me.tbFriendName.Visible = False
        '
        'bMail
        '
        Me.bMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bMail.BackColor = System.Drawing.Color.White
        Me.bMail.ForeColor = System.Drawing.Color.Black
        Me.bMail.Location = New System.Drawing.Point(163, 34)
        Me.bMail.Name = "bMail"
        Me.bMail.Size = New System.Drawing.Size(72, 21)
        Me.bMail.TabIndex = 3
        Me.bMail.Text = "Mail"
        '
        'bSMS
        '
        Me.bSMS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bSMS.BackColor = System.Drawing.Color.White
        Me.bSMS.ForeColor = System.Drawing.Color.Black
        Me.bSMS.Location = New System.Drawing.Point(83, 34)
        Me.bSMS.Name = "bSMS"
        Me.bSMS.Size = New System.Drawing.Size(72, 21)
        Me.bSMS.TabIndex = 2
        Me.bSMS.Text = "SMS"
        '
        'bBeam
        '
        Me.bBeam.BackColor = System.Drawing.Color.White
        Me.bBeam.ForeColor = System.Drawing.Color.Black
        Me.bBeam.Location = New System.Drawing.Point(3, 34)
        Me.bBeam.Name = "bBeam"
        Me.bBeam.Size = New System.Drawing.Size(72, 21)
        Me.bBeam.TabIndex = 1
        Me.bBeam.Text = "Bluetooth"
        '
        'bShare
        '
        Me.bShare.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bShare.BackColor = System.Drawing.Color.White
        Me.bShare.ForeColor = System.Drawing.Color.Black
        Me.bShare.Location = New System.Drawing.Point(162, 214)
        Me.bShare.Name = "bShare"
        Me.bShare.Size = New System.Drawing.Size(72, 21)
        Me.bShare.TabIndex = 6
        Me.bShare.Text = "Share"
        Me.bShare.Visible = False
        '
        'tbTo
        '
        Me.tbTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTo.Location = New System.Drawing.Point(3, 214)
        Me.tbTo.MaxLength = 100
        Me.tbTo.Name = "tbTo"
        Me.tbTo.Size = New System.Drawing.Size(151, 21)
        Me.tbTo.TabIndex = 5
        Me.tbTo.Text = "Friend's e-mail address"
        Me.tbTo.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
                    Or System.Windows.Forms.AnchorStyles.Top), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(233, 18)
        Me.Label1.Text = "Share theNorraria"
        '
        'lShare
        '
        Me.lShare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lShare.BackColor = System.Drawing.Color.White
        Me.lShare.ForeColor = System.Drawing.Color.Black
        Me.lShare.Location = New System.Drawing.Point(3, 62)
        Me.lShare.Name = "lShare"
        Me.lShare.Size = New System.Drawing.Size(231, 120)
        Me.lShare.Text = "Your Text Here"
        '
        'LaunchWebTimer
        '
        Me.LaunchWebTimer.Enabled = True
        Me.LaunchWebTimer.Interval = 300
        '
        'InputPanel1
        '
        '
        'pnlMessage
        '
        Me.pnlMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlMessage.Controls.Add(Me.Panel3)
        Me.pnlMessage.Location = New System.Drawing.Point(25, 99)
        Me.pnlMessage.Name = "pnlMessage"
        Me.pnlMessage.Size = New System.Drawing.Size(190, 76)
        Me.pnlMessage.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.bMessageNo)
        Me.Panel3.Controls.Add(Me.bMessageYes)
        Me.Panel3.Controls.Add(Me.bMessageOK)
        Me.Panel3.Controls.Add(Me.tbErrorMessage)
        Me.Panel3.Controls.Add(Me.lErrorHeader)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(184, 70)
        '
        'bMessageNo
        '
        Me.bMessageNo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bMessageNo.BackColor = System.Drawing.Color.White
        Me.bMessageNo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.bMessageNo.Location = New System.Drawing.Point(95, 48)
        Me.bMessageNo.Name = "bMessageNo"
        Me.bMessageNo.Size = New System.Drawing.Size(40, 20)
        Me.bMessageNo.TabIndex = 2
        Me.bMessageNo.Text = "No"
        '
        'bMessageYes
        '
        Me.bMessageYes.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bMessageYes.BackColor = System.Drawing.Color.White
        Me.bMessageYes.Location = New System.Drawing.Point(141, 48)
        Me.bMessageYes.Name = "bMessageYes"
        Me.bMessageYes.Size = New System.Drawing.Size(40, 20)
        Me.bMessageYes.TabIndex = 1
        Me.bMessageYes.Text = "Yes"
        '
        'bMessageOK
        '
        Me.bMessageOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bMessageOK.BackColor = System.Drawing.Color.White
        Me.bMessageOK.ForeColor = System.Drawing.Color.Black
        Me.bMessageOK.Location = New System.Drawing.Point(141, 48)
        Me.bMessageOK.Name = "bMessageOK"
        Me.bMessageOK.Size = New System.Drawing.Size(40, 20)
        Me.bMessageOK.TabIndex = 6
        Me.bMessageOK.Text = "OK"
        '
        'tbErrorMessage
        '
        Me.tbErrorMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbErrorMessage.BackColor = System.Drawing.Color.White
        Me.tbErrorMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbErrorMessage.Enabled = False
        Me.tbErrorMessage.ForeColor = System.Drawing.Color.Black
        Me.tbErrorMessage.Location = New System.Drawing.Point(2, 15)
        Me.tbErrorMessage.Multiline = True
        Me.tbErrorMessage.Name = "tbErrorMessage"
        Me.tbErrorMessage.Size = New System.Drawing.Size(182, 34)
        Me.tbErrorMessage.TabIndex = 3
        Me.tbErrorMessage.TabStop = False
        Me.tbErrorMessage.Text = "Esto es un error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "second line"
        '
        'lErrorHeader
        '
        Me.lErrorHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lErrorHeader.BackColor = System.Drawing.Color.White
        Me.lErrorHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lErrorHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lErrorHeader.Location = New System.Drawing.Point(0, 0)
        Me.lErrorHeader.Name = "lErrorHeader"
        Me.lErrorHeader.Size = New System.Drawing.Size(185, 20)
        Me.lErrorHeader.Text = "Error info"
        '
        'pnlInput
        '
        Me.pnlInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInput.BackColor = System.Drawing.Color.Black
        Me.pnlInput.Controls.Add(Me.bKey)
        Me.pnlInput.Location = New System.Drawing.Point(0, 267)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(240, 27)
        Me.pnlInput.Visible = False
        '
        'bKey
        '
        Me.bKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bKey.BackColor = System.Drawing.Color.White
        Me.bKey.ForeColor = System.Drawing.Color.Black
        Me.bKey.Location = New System.Drawing.Point(207, 5)
        Me.bKey.Name = "bKey"
        Me.bKey.Size = New System.Drawing.Size(29, 20)
        Me.bKey.TabIndex = 8
        Me.bKey.Text = "Key"
        '
        'LaunchWebTimer2
        '
        Me.LaunchWebTimer2.Enabled = True
        Me.LaunchWebTimer2.Interval = 500
        '
        'pnlProfile
        '
        Me.pnlProfile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProfile.AutoScroll = True
        Me.pnlProfile.BackColor = System.Drawing.Color.White
        Me.pnlProfile.Controls.Add(Me.llChangeName)
        Me.pnlProfile.Controls.Add(Me.llChangePass)
        Me.pnlProfile.Controls.Add(Me.llChangeMail)
        Me.pnlProfile.Controls.Add(Me.cbOptionRandom)
        Me.pnlProfile.Controls.Add(Me.lCurrentMail)
        Me.pnlProfile.Controls.Add(Me.lCurrentPass)
        Me.pnlProfile.Controls.Add(Me.lCurrentName)
        Me.pnlProfile.Controls.Add(Me.Panel4)
        Me.pnlProfile.Controls.Add(Me.Panel2)
        Me.pnlProfile.Controls.Add(Me.Panel1)
        Me.pnlProfile.Controls.Add(Me.tbNewMail)
        Me.pnlProfile.Controls.Add(Me.tbNewPass)
        Me.pnlProfile.Controls.Add(Me.tbNewName)
        Me.pnlProfile.Controls.Add(Me.Label5)
        Me.pnlProfile.Controls.Add(Me.Label4)
        Me.pnlProfile.Controls.Add(Me.lProfilePass)
        Me.pnlProfile.Controls.Add(Me.lName)
        Me.pnlProfile.Controls.Add(Me.pnlSeparator)
        Me.pnlProfile.Controls.Add(Me.lProfileName)
        Me.pnlProfile.Location = New System.Drawing.Point(0, 0)
        Me.pnlProfile.Name = "pnlProfile"
        Me.pnlProfile.Size = New System.Drawing.Size(240, 241)
        Me.pnlProfile.Visible = False
        '
        'llChangeName
        '
        Me.llChangeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llChangeName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.llChangeName.Location = New System.Drawing.Point(188, 33)
        Me.llChangeName.Name = "llChangeName"
        Me.llChangeName.Size = New System.Drawing.Size(50, 15)
        Me.llChangeName.TabIndex = 1
        Me.llChangeName.Text = "Change"
        '
        'llChangePass
        '
        Me.llChangePass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llChangePass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.llChangePass.Location = New System.Drawing.Point(188, 63)
        Me.llChangePass.Name = "llChangePass"
        Me.llChangePass.Size = New System.Drawing.Size(50, 15)
        Me.llChangePass.TabIndex = 2
        Me.llChangePass.Text = "Change"
        '
        'llChangeMail
        '
        Me.llChangeMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llChangeMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.llChangeMail.Location = New System.Drawing.Point(188, 93)
        Me.llChangeMail.Name = "llChangeMail"
        Me.llChangeMail.Size = New System.Drawing.Size(50, 15)
        Me.llChangeMail.TabIndex = 3
        Me.llChangeMail.Text = "Change"
        '
        'cbOptionRandom
        '
        Me.cbOptionRandom.ForeColor = System.Drawing.Color.Black
        Me.cbOptionRandom.Location = New System.Drawing.Point(33, 141)
        Me.cbOptionRandom.Name = "cbOptionRandom"
        Me.cbOptionRandom.Size = New System.Drawing.Size(200, 17)
        Me.cbOptionRandom.TabIndex = 7
        Me.cbOptionRandom.Text = "Play random channel at startup"
        '
        'lCurrentMail
        '
        Me.lCurrentMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lCurrentMail.Location = New System.Drawing.Point(78, 94)
        Me.lCurrentMail.Name = "lCurrentMail"
        Me.lCurrentMail.Size = New System.Drawing.Size(100, 13)
        Me.lCurrentMail.Text = "Current Mail"
        '
        'lCurrentPass
        '
        Me.lCurrentPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lCurrentPass.Location = New System.Drawing.Point(78, 64)
        Me.lCurrentPass.Name = "lCurrentPass"
        Me.lCurrentPass.Size = New System.Drawing.Size(100, 13)
        Me.lCurrentPass.Text = "Current Pass"
        '
        'lCurrentName
        '
        Me.lCurrentName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lCurrentName.Location = New System.Drawing.Point(78, 34)
        Me.lCurrentName.Name = "lCurrentName"
        Me.lCurrentName.Size = New System.Drawing.Size(100, 13)
        Me.lCurrentName.Text = "Current Username"
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(19, 115)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(215, 1)
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(19, 85)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(215, 1)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(19, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(215, 1)
        '
        'tbNewMail
        '
        Me.tbNewMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewMail.Location = New System.Drawing.Point(78, 90)
        Me.tbNewMail.Name = "tbNewMail"
        Me.tbNewMail.Size = New System.Drawing.Size(104, 21)
        Me.tbNewMail.TabIndex = 6
        Me.tbNewMail.Visible = False
        '
        'tbNewPass
        '
        Me.tbNewPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewPass.Location = New System.Drawing.Point(78, 60)
        Me.tbNewPass.Name = "tbNewPass"
        Me.tbNewPass.Size = New System.Drawing.Size(104, 21)
        Me.tbNewPass.TabIndex = 5
        Me.tbNewPass.Visible = False
        '
        'tbNewName
        '
        Me.tbNewName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNewName.Location = New System.Drawing.Point(78, 30)
        Me.tbNewName.Name = "tbNewName"
        Me.tbNewName.Size = New System.Drawing.Size(104, 21)
        Me.tbNewName.TabIndex = 4
        Me.tbNewName.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(19, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 15)
        Me.Label5.Text = "Options"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.Text = "e-mail"
        '
        'lProfilePass
        '
        Me.lProfilePass.Location = New System.Drawing.Point(19, 63)
        Me.lProfilePass.Name = "lProfilePass"
        Me.lProfilePass.Size = New System.Drawing.Size(60, 13)
        Me.lProfilePass.Text = "Password"
        '
        'lName
        '
        Me.lName.Location = New System.Drawing.Point(19, 33)
        Me.lName.Name = "lName"
        Me.lName.Size = New System.Drawing.Size(50, 13)
        Me.lName.Text = "Name"
        '
        'pnlSeparator
        '
        Me.pnlSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSeparator.Location = New System.Drawing.Point(0, 23)
        Me.pnlSeparator.Name = "pnlSeparator"
        Me.pnlSeparator.Size = New System.Drawing.Size(240, 3)
        '
        'lProfileName
        '
        Me.lProfileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lProfileName.BackColor = System.Drawing.Color.White
        Me.lProfileName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lProfileName.ForeColor = System.Drawing.Color.Black
        Me.lProfileName.Location = New System.Drawing.Point(18, 5)
        Me.lProfileName.Name = "lProfileName"
        Me.lProfileName.Size = New System.Drawing.Size(215, 18)
        Me.lProfileName.Text = "Profile"
        '
        'pnlBrowser
        '
        Me.pnlBrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBrowser.Controls.Add(Me.lBrowser)
        Me.pnlBrowser.Controls.Add(Me.Panel7)
        Me.pnlBrowser.Controls.Add(Me.Browser)
        Me.pnlBrowser.Location = New System.Drawing.Point(0, 0)
        Me.pnlBrowser.Name = "pnlBrowser"
        Me.pnlBrowser.Size = New System.Drawing.Size(240, 241)
        '
        'lBrowser
        '
        Me.lBrowser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lBrowser.BackColor = System.Drawing.Color.White
        Me.lBrowser.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lBrowser.ForeColor = System.Drawing.Color.Black
        Me.lBrowser.Location = New System.Drawing.Point(3, 5)
        Me.lBrowser.Name = "lBrowser"
        Me.lBrowser.Size = New System.Drawing.Size(232, 18)
        Me.lBrowser.Text = "News"
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(0, 23)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(240, 3)
        '
        'PBBetaArea
        '
        Me.PBBetaArea.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBetaArea.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBBetaArea.Location = New System.Drawing.Point(2, 4)
        Me.PBBetaArea.Name = "PBBetaArea"
        Me.PBBetaArea.Size = New System.Drawing.Size(37, 49)
        Me.PBBetaArea.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'ChanNews
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlBrowser)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlProfile)
        Me.Controls.Add(Me.pnlShare)
        Me.Controls.Add(Me.pnlMessage)
        Me.Controls.Add(Me.pnlInput)
        Me.KeyPreview = True
        Me.Name = "ChanNews"
        Me.Text = "theNorraria"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlShare.ResumeLayout(False)
        Me.pnlMessage.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlProfile.ResumeLayout(False)
        Me.pnlBrowser.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents PBNews As System.Windows.Forms.PictureBox
    Friend WithEvents PBHelpAbout As System.Windows.Forms.PictureBox
    Friend WithEvents PBShare As System.Windows.Forms.PictureBox
    Friend WithEvents Browser As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlShare As System.Windows.Forms.Panel
    Friend WithEvents LaunchWebTimer As System.Windows.Forms.Timer
    Friend WithEvents PBBack As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbTo As System.Windows.Forms.TextBox
    Friend WithEvents bShare As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents PBSelection As System.Windows.Forms.PictureBox
    Friend WithEvents bMail As System.Windows.Forms.Button
    Friend WithEvents bSMS As System.Windows.Forms.Button
    Friend WithEvents bBeam As System.Windows.Forms.Button
    Friend WithEvents tbFriendName As System.Windows.Forms.TextBox
    Friend WithEvents lShare As System.Windows.Forms.Label
    Friend WithEvents pnlMessage As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbErrorMessage As System.Windows.Forms.TextBox
    Friend WithEvents bMessageOK As System.Windows.Forms.Button
    Friend WithEvents lErrorHeader As System.Windows.Forms.Label
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents bKey As System.Windows.Forms.Button
    Friend WithEvents LaunchWebTimer2 As System.Windows.Forms.Timer
    Friend WithEvents PBProfile As System.Windows.Forms.PictureBox
    Friend WithEvents pnlProfile As System.Windows.Forms.Panel
    Friend WithEvents lCurrentMail As System.Windows.Forms.Label
    Friend WithEvents lCurrentPass As System.Windows.Forms.Label
    Friend WithEvents lCurrentName As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents llChangePass As System.Windows.Forms.LinkLabel
    Friend WithEvents llChangeMail As System.Windows.Forms.LinkLabel
    Friend WithEvents llChangeName As System.Windows.Forms.LinkLabel
    Friend WithEvents tbNewMail As System.Windows.Forms.TextBox
    Friend WithEvents tbNewPass As System.Windows.Forms.TextBox
    Friend WithEvents tbNewName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lProfilePass As System.Windows.Forms.Label
    Friend WithEvents lName As System.Windows.Forms.Label
    Friend WithEvents pnlSeparator As System.Windows.Forms.Panel
    Friend WithEvents lProfileName As System.Windows.Forms.Label
    Friend WithEvents cbOptionRandom As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlBrowser As System.Windows.Forms.Panel
    Friend WithEvents lBrowser As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents bMessageNo As System.Windows.Forms.Button
    Friend WithEvents bMessageYes As System.Windows.Forms.Button
    Friend WithEvents PBBetaArea As System.Windows.Forms.PictureBox
End Class
