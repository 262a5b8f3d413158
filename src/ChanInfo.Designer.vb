<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChanInfo
    Inherits System.Windows.Forms.Form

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
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.LaunchWebTimer = New System.Windows.Forms.Timer
        Me.LaunchWebTimer2 = New System.Windows.Forms.Timer
        Me.PBAddFav = New System.Windows.Forms.PictureBox
        Me.pnlMenu = New System.Windows.Forms.Panel
        Me.PBPlay = New System.Windows.Forms.PictureBox
        Me.PBSelection = New System.Windows.Forms.PictureBox
        Me.PBNextChannel = New System.Windows.Forms.PictureBox
        Me.PBPrevChannel = New System.Windows.Forms.PictureBox
        Me.PBBack = New System.Windows.Forms.PictureBox
        Me.PBComment = New System.Windows.Forms.PictureBox
        Me.Browser = New System.Windows.Forms.WebBrowser
        Me.pnlWriteComment = New System.Windows.Forms.Panel
        Me.pnlError = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.bErrorOK = New System.Windows.Forms.Button
        Me.tbErrorMessage = New System.Windows.Forms.TextBox
        Me.lErrorHeader = New System.Windows.Forms.Label
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.bKey = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lCharCount = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.pbFavW = New System.Windows.Forms.PictureBox
        Me.bCancel = New System.Windows.Forms.Button
        Me.bSend = New System.Windows.Forms.Button
        Me.lNamePost = New System.Windows.Forms.Label
        Me.lblWritecommentChannel = New System.Windows.Forms.Label
        Me.tbComment = New System.Windows.Forms.TextBox
        Me.pnlShowComments = New System.Windows.Forms.Panel
        Me.pnlBrowserTitle = New System.Windows.Forms.Panel
        Me.pnlSeparatorTop = New System.Windows.Forms.Panel
        Me.pnlSeparatorBottom = New System.Windows.Forms.Panel
        Me.tbUserComment = New System.Windows.Forms.TextBox
        Me.tbChanInfo = New System.Windows.Forms.TextBox
        Me.lChanName = New System.Windows.Forms.Label
        Me.lChanMetaData = New System.Windows.Forms.Label
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.pnlSeparator = New System.Windows.Forms.Panel
        Me.llWeb = New System.Windows.Forms.LinkLabel
        Me.pbFav = New System.Windows.Forms.PictureBox
        Me.pnlMenu.SuspendLayout()
        Me.pnlWriteComment.SuspendLayout()
        Me.pnlError.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlShowComments.SuspendLayout()
        Me.pnlBrowserTitle.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'LaunchWebTimer
        '
        Me.LaunchWebTimer.Interval = 300
        '
        'LaunchWebTimer2
        '
        Me.LaunchWebTimer2.Interval = 500
        '
        'PBAddFav
        '
        Me.PBAddFav.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBAddFav.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBAddFav.Location = New System.Drawing.Point(42, 4)
        Me.PBAddFav.Name = "PBAddFav"
        Me.PBAddFav.Size = New System.Drawing.Size(37, 49)
        Me.PBAddFav.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pnlMenu
        '
        Me.pnlMenu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMenu.BackColor = System.Drawing.SystemColors.HotTrack
        Me.pnlMenu.Controls.Add(Me.PBPlay)
        Me.pnlMenu.Controls.Add(Me.PBSelection)
        Me.pnlMenu.Controls.Add(Me.PBNextChannel)
        Me.pnlMenu.Controls.Add(Me.PBPrevChannel)
        Me.pnlMenu.Controls.Add(Me.PBBack)
        Me.pnlMenu.Controls.Add(Me.PBAddFav)
        Me.pnlMenu.Controls.Add(Me.PBComment)
        Me.pnlMenu.Location = New System.Drawing.Point(0, 241)
        Me.pnlMenu.Name = "pnlMenu"
        Me.pnlMenu.Size = New System.Drawing.Size(240, 53)
        '
        'PBPlay
        '
        Me.PBPlay.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBPlay.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBPlay.Location = New System.Drawing.Point(2, 4)
        Me.PBPlay.Name = "PBPlay"
        Me.PBPlay.Size = New System.Drawing.Size(37, 49)
        Me.PBPlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelection
        '
        Me.PBSelection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelection.Enabled = False
        Me.PBSelection.Location = New System.Drawing.Point(42, 0)
        Me.PBSelection.Name = "PBSelection"
        Me.PBSelection.Size = New System.Drawing.Size(30, 4)
        Me.PBSelection.Visible = False
        '
        'PBNextChannel
        '
        Me.PBNextChannel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBNextChannel.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBNextChannel.Location = New System.Drawing.Point(162, 4)
        Me.PBNextChannel.Name = "PBNextChannel"
        Me.PBNextChannel.Size = New System.Drawing.Size(37, 49)
        Me.PBNextChannel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBPrevChannel
        '
        Me.PBPrevChannel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBPrevChannel.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBPrevChannel.Location = New System.Drawing.Point(122, 4)
        Me.PBPrevChannel.Name = "PBPrevChannel"
        Me.PBPrevChannel.Size = New System.Drawing.Size(37, 49)
        Me.PBPrevChannel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBBack
        '
        Me.PBBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBack.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBBack.Location = New System.Drawing.Point(202, 4)
        Me.PBBack.Name = "PBBack"
        Me.PBBack.Size = New System.Drawing.Size(37, 49)
        Me.PBBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBComment
        '
        Me.PBComment.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBComment.BackColor = System.Drawing.SystemColors.HotTrack
        Me.PBComment.Location = New System.Drawing.Point(82, 4)
        Me.PBComment.Name = "PBComment"
        Me.PBComment.Size = New System.Drawing.Size(37, 49)
        Me.PBComment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Browser
        '
        Me.Browser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Browser.Location = New System.Drawing.Point(15, 18)
        Me.Browser.Name = "Browser"
        Me.Browser.Size = New System.Drawing.Size(225, 111)
        '
        'pnlWriteComment
        '
        Me.pnlWriteComment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlWriteComment.AutoScroll = True
        Me.pnlWriteComment.BackColor = System.Drawing.Color.Black
        Me.pnlWriteComment.Controls.Add(Me.pnlError)
        Me.pnlWriteComment.Controls.Add(Me.pnlInput)
        Me.pnlWriteComment.Controls.Add(Me.Panel2)
        Me.pnlWriteComment.Location = New System.Drawing.Point(0, 0)
        Me.pnlWriteComment.Name = "pnlWriteComment"
        Me.pnlWriteComment.Size = New System.Drawing.Size(240, 294)
        Me.pnlWriteComment.Visible = False
        '
        'pnlError
        '
        Me.pnlError.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlError.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlError.Controls.Add(Me.Panel3)
        Me.pnlError.Location = New System.Drawing.Point(25, 109)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(190, 76)
        Me.pnlError.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.bErrorOK)
        Me.Panel3.Controls.Add(Me.tbErrorMessage)
        Me.Panel3.Controls.Add(Me.lErrorHeader)
        Me.Panel3.Location = New System.Drawing.Point(2, 2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(186, 72)
        '
        'bErrorOK
        '
        Me.bErrorOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bErrorOK.BackColor = System.Drawing.Color.White
        Me.bErrorOK.Location = New System.Drawing.Point(140, 50)
        Me.bErrorOK.Name = "bErrorOK"
        Me.bErrorOK.Size = New System.Drawing.Size(40, 20)
        Me.bErrorOK.TabIndex = 1
        Me.bErrorOK.Text = "OK"
        '
        'tbErrorMessage
        '
        Me.tbErrorMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbErrorMessage.BackColor = System.Drawing.Color.White
        Me.tbErrorMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbErrorMessage.Enabled = False
        Me.tbErrorMessage.ForeColor = System.Drawing.Color.Black
        Me.tbErrorMessage.Location = New System.Drawing.Point(2, 18)
        Me.tbErrorMessage.Multiline = True
        Me.tbErrorMessage.Name = "tbErrorMessage"
        Me.tbErrorMessage.Size = New System.Drawing.Size(182, 34)
        Me.tbErrorMessage.TabIndex = 1
        Me.tbErrorMessage.Text = "Esto es un error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "second line"
        '
        'lErrorHeader
        '
        Me.lErrorHeader.BackColor = System.Drawing.Color.White
        Me.lErrorHeader.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lErrorHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lErrorHeader.Location = New System.Drawing.Point(0, 0)
        Me.lErrorHeader.Name = "lErrorHeader"
        Me.lErrorHeader.Size = New System.Drawing.Size(100, 20)
        Me.lErrorHeader.Text = "Comment error"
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
        '
        'bKey
        '
        Me.bKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bKey.BackColor = System.Drawing.Color.White
        Me.bKey.ForeColor = System.Drawing.Color.Black
        Me.bKey.Location = New System.Drawing.Point(207, 5)
        Me.bKey.Name = "bKey"
        Me.bKey.Size = New System.Drawing.Size(29, 20)
        Me.bKey.TabIndex = 3
        Me.bKey.Text = "Key"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(6, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(228, 255)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lCharCount)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.pbFavW)
        Me.Panel1.Controls.Add(Me.bCancel)
        Me.Panel1.Controls.Add(Me.bSend)
        Me.Panel1.Controls.Add(Me.lNamePost)
        Me.Panel1.Controls.Add(Me.lblWritecommentChannel)
        Me.Panel1.Controls.Add(Me.tbComment)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 251)
        '
        'lCharCount
        '
        Me.lCharCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lCharCount.BackColor = System.Drawing.Color.White
        Me.lCharCount.ForeColor = System.Drawing.Color.Black
        Me.lCharCount.Location = New System.Drawing.Point(4, 234)
        Me.lCharCount.Name = "lCharCount"
        Me.lCharCount.Size = New System.Drawing.Size(25, 13)
        Me.lCharCount.Text = "200"
        Me.lCharCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(0, 23)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(224, 3)
        '
        'pbFavW
        '
        Me.pbFavW.BackColor = System.Drawing.Color.White
        Me.pbFavW.Location = New System.Drawing.Point(2, 3)
        Me.pbFavW.Name = "pbFavW"
        Me.pbFavW.Size = New System.Drawing.Size(17, 15)
        Me.pbFavW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFavW.Visible = False
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.BackColor = System.Drawing.Color.White
        Me.bCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.bCancel.Location = New System.Drawing.Point(113, 227)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(50, 21)
        Me.bCancel.TabIndex = 2
        Me.bCancel.TabStop = False
        Me.bCancel.Text = "Cancel"
        '
        'bSend
        '
        Me.bSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSend.BackColor = System.Drawing.Color.White
        Me.bSend.Location = New System.Drawing.Point(170, 227)
        Me.bSend.Name = "bSend"
        Me.bSend.Size = New System.Drawing.Size(50, 21)
        Me.bSend.TabIndex = 1
        Me.bSend.TabStop = False
        Me.bSend.Text = "Send"
        '
        'lNamePost
        '
        Me.lNamePost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lNamePost.BackColor = System.Drawing.Color.White
        Me.lNamePost.ForeColor = System.Drawing.Color.Black
        Me.lNamePost.Location = New System.Drawing.Point(3, 29)
        Me.lNamePost.Name = "lNamePost"
        Me.lNamePost.Size = New System.Drawing.Size(218, 15)
        Me.lNamePost.Text = "xxx, post your comment"
        '
        'lblWritecommentChannel
        '
        Me.lblWritecommentChannel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWritecommentChannel.BackColor = System.Drawing.Color.White
        Me.lblWritecommentChannel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblWritecommentChannel.ForeColor = System.Drawing.Color.Black
        Me.lblWritecommentChannel.Location = New System.Drawing.Point(19, 5)
        Me.lblWritecommentChannel.Name = "lblWritecommentChannel"
        Me.lblWritecommentChannel.Size = New System.Drawing.Size(207, 18)
        Me.lblWritecommentChannel.Text = "Nombre Del Canal"
        '
        'tbComment
        '
        Me.tbComment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbComment.Location = New System.Drawing.Point(3, 47)
        Me.tbComment.MaxLength = 200
        Me.tbComment.Multiline = True
        Me.tbComment.Name = "tbComment"
        Me.tbComment.Size = New System.Drawing.Size(218, 174)
        Me.tbComment.TabIndex = 69
        Me.tbComment.TabStop = False
        Me.tbComment.Text = "Write your comment"
        '
        'pnlShowComments
        '
        Me.pnlShowComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlShowComments.BackColor = System.Drawing.Color.White
        Me.pnlShowComments.Controls.Add(Me.pnlBrowserTitle)
        Me.pnlShowComments.Controls.Add(Me.Browser)
        Me.pnlShowComments.Location = New System.Drawing.Point(0, 112)
        Me.pnlShowComments.Name = "pnlShowComments"
        Me.pnlShowComments.Size = New System.Drawing.Size(240, 130)
        '
        'pnlBrowserTitle
        '
        Me.pnlBrowserTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBrowserTitle.Controls.Add(Me.pnlSeparatorTop)
        Me.pnlBrowserTitle.Controls.Add(Me.pnlSeparatorBottom)
        Me.pnlBrowserTitle.Controls.Add(Me.tbUserComment)
        Me.pnlBrowserTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlBrowserTitle.Name = "pnlBrowserTitle"
        Me.pnlBrowserTitle.Size = New System.Drawing.Size(240, 18)
        '
        'pnlSeparatorTop
        '
        Me.pnlSeparatorTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSeparatorTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSeparatorTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlSeparatorTop.Name = "pnlSeparatorTop"
        Me.pnlSeparatorTop.Size = New System.Drawing.Size(240, 1)
        '
        'pnlSeparatorBottom
        '
        Me.pnlSeparatorBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSeparatorBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSeparatorBottom.Location = New System.Drawing.Point(0, 17)
        Me.pnlSeparatorBottom.Name = "pnlSeparatorBottom"
        Me.pnlSeparatorBottom.Size = New System.Drawing.Size(240, 1)
        '
        'tbUserComment
        '
        Me.tbUserComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUserComment.BackColor = System.Drawing.Color.White
        Me.tbUserComment.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbUserComment.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tbUserComment.ForeColor = System.Drawing.Color.Black
        Me.tbUserComment.Location = New System.Drawing.Point(19, 1)
        Me.tbUserComment.Name = "tbUserComment"
        Me.tbUserComment.Size = New System.Drawing.Size(221, 21)
        Me.tbUserComment.TabIndex = 5
        Me.tbUserComment.TabStop = False
        Me.tbUserComment.Text = "User comments"
        '
        'tbChanInfo
        '
        Me.tbChanInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbChanInfo.BackColor = System.Drawing.Color.White
        Me.tbChanInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbChanInfo.ForeColor = System.Drawing.Color.Black
        Me.tbChanInfo.Location = New System.Drawing.Point(19, 42)
        Me.tbChanInfo.MaxLength = 500
        Me.tbChanInfo.Multiline = True
        Me.tbChanInfo.Name = "tbChanInfo"
        Me.tbChanInfo.Size = New System.Drawing.Size(218, 30)
        Me.tbChanInfo.TabIndex = 5
        Me.tbChanInfo.Text = "1 linea horizontal ~45c. 2 vert ~75c"
        '
        'lChanName
        '
        Me.lChanName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lChanName.BackColor = System.Drawing.Color.White
        Me.lChanName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lChanName.ForeColor = System.Drawing.Color.Black
        Me.lChanName.Location = New System.Drawing.Point(19, 5)
        Me.lChanName.Name = "lChanName"
        Me.lChanName.Size = New System.Drawing.Size(218, 18)
        Me.lChanName.Text = "Nombre Del Canal"
        '
        'lChanMetaData
        '
        Me.lChanMetaData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lChanMetaData.BackColor = System.Drawing.Color.White
        Me.lChanMetaData.ForeColor = System.Drawing.Color.DarkGray
        Me.lChanMetaData.Location = New System.Drawing.Point(19, 21)
        Me.lChanMetaData.Name = "lChanMetaData"
        Me.lChanMetaData.Size = New System.Drawing.Size(217, 16)
        Me.lChanMetaData.Text = "cat1, cat2, lang, country"
        '
        'pnlInfo
        '
        Me.pnlInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInfo.BackColor = System.Drawing.Color.White
        Me.pnlInfo.Controls.Add(Me.lChanMetaData)
        Me.pnlInfo.Controls.Add(Me.pnlSeparator)
        Me.pnlInfo.Controls.Add(Me.llWeb)
        Me.pnlInfo.Controls.Add(Me.pbFav)
        Me.pnlInfo.Controls.Add(Me.lChanName)
        Me.pnlInfo.Controls.Add(Me.tbChanInfo)
        Me.pnlInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(240, 112)
        '
        'pnlSeparator
        '
        Me.pnlSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSeparator.Location = New System.Drawing.Point(0, 37)
        Me.pnlSeparator.Name = "pnlSeparator"
        Me.pnlSeparator.Size = New System.Drawing.Size(240, 3)
        '
        'llWeb
        '
        Me.llWeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llWeb.BackColor = System.Drawing.Color.White
        Me.llWeb.ForeColor = System.Drawing.Color.Teal
        Me.llWeb.Location = New System.Drawing.Point(19, 82)
        Me.llWeb.Name = "llWeb"
        Me.llWeb.Size = New System.Drawing.Size(217, 18)
        Me.llWeb.TabIndex = 1
        Me.llWeb.Text = "Web currently not available"
        '
        'pbFav
        '
        Me.pbFav.BackColor = System.Drawing.Color.White
        Me.pbFav.Location = New System.Drawing.Point(2, 5)
        Me.pbFav.Name = "pbFav"
        Me.pbFav.Size = New System.Drawing.Size(17, 15)
        Me.pbFav.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFav.Visible = False
        '
        'ChanInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlWriteComment)
        Me.Controls.Add(Me.pnlMenu)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.pnlShowComments)
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "ChanInfo"
        Me.Text = "Channel Info"
        Me.pnlMenu.ResumeLayout(False)
        Me.pnlWriteComment.ResumeLayout(False)
        Me.pnlError.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlShowComments.ResumeLayout(False)
        Me.pnlBrowserTitle.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents LaunchWebTimer As System.Windows.Forms.Timer
    Friend WithEvents LaunchWebTimer2 As System.Windows.Forms.Timer
    Friend WithEvents PBAddFav As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents PBComment As System.Windows.Forms.PictureBox
    Friend WithEvents pnlWriteComment As System.Windows.Forms.Panel
    Friend WithEvents PBBack As System.Windows.Forms.PictureBox
    Friend WithEvents pnlShowComments As System.Windows.Forms.Panel
    Friend WithEvents lChanMetaData As System.Windows.Forms.Label
    Friend WithEvents lChanName As System.Windows.Forms.Label
    Friend WithEvents tbChanInfo As System.Windows.Forms.TextBox
    Friend WithEvents PBNextChannel As System.Windows.Forms.PictureBox
    Friend WithEvents PBPrevChannel As System.Windows.Forms.PictureBox
    Friend WithEvents PBSelection As System.Windows.Forms.PictureBox
    Friend WithEvents PBPlay As System.Windows.Forms.PictureBox
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents pbFav As System.Windows.Forms.PictureBox
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents bKey As System.Windows.Forms.Button
    Public WithEvents Browser As System.Windows.Forms.WebBrowser
    Friend WithEvents llWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents bSend As System.Windows.Forms.Button
    Friend WithEvents lNamePost As System.Windows.Forms.Label
    Friend WithEvents tbComment As System.Windows.Forms.TextBox
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents bErrorOK As System.Windows.Forms.Button
    Friend WithEvents tbErrorMessage As System.Windows.Forms.TextBox
    Friend WithEvents pnlSeparator As System.Windows.Forms.Panel
    Friend WithEvents pbFavW As System.Windows.Forms.PictureBox
    Friend WithEvents lblWritecommentChannel As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lCharCount As System.Windows.Forms.Label
    Friend WithEvents pnlBrowserTitle As System.Windows.Forms.Panel
    Friend WithEvents pnlSeparatorBottom As System.Windows.Forms.Panel
    Friend WithEvents tbUserComment As System.Windows.Forms.TextBox
    Friend WithEvents pnlSeparatorTop As System.Windows.Forms.Panel
    Friend WithEvents lErrorHeader As System.Windows.Forms.Label
End Class
