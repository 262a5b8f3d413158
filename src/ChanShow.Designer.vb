<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChanShow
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
        Me.FilterResPanel = New System.Windows.Forms.Panel
        Me.ResPagesLbl = New System.Windows.Forms.Label
        Me.panelNavigBottom = New System.Windows.Forms.Panel
        Me.panelNavigTop = New System.Windows.Forms.Panel
        Me.ResTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ResPanel1 = New System.Windows.Forms.Panel
        Me.ResPlay1 = New System.Windows.Forms.PictureBox
        Me.ResFav1 = New System.Windows.Forms.PictureBox
        Me.ResTagsLbl1 = New System.Windows.Forms.Label
        Me.ResDescLbl1 = New System.Windows.Forms.Label
        Me.ResItemLbl1 = New System.Windows.Forms.Label
        Me.ResChanIDLbl1 = New System.Windows.Forms.Label
        Me.ListMenuPanel = New System.Windows.Forms.Panel
        Me.PBPrevPage = New System.Windows.Forms.PictureBox
        Me.PBSelection = New System.Windows.Forms.PictureBox
        Me.PBBack = New System.Windows.Forms.PictureBox
        Me.PBFilter = New System.Windows.Forms.PictureBox
        Me.PBAddFav = New System.Windows.Forms.PictureBox
        Me.PBNextPage = New System.Windows.Forms.PictureBox
        Me.PBChanInfo = New System.Windows.Forms.PictureBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnlSearchFilter = New System.Windows.Forms.Panel
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.bKey = New System.Windows.Forms.Button
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.pnlSearchSelection = New System.Windows.Forms.Panel
        Me.bSearchOK = New System.Windows.Forms.Button
        Me.bSearchListAll = New System.Windows.Forms.Button
        Me.bSearchCancel = New System.Windows.Forms.Button
        Me.tbSearchTerms = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlFilterSelection = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.bFilterOk = New System.Windows.Forms.Button
        Me.bFilterListAll = New System.Windows.Forms.Button
        Me.bFilterCancel = New System.Windows.Forms.Button
        Me.llFilterCou = New System.Windows.Forms.LinkLabel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.llFilterLan = New System.Windows.Forms.LinkLabel
        Me.llFilterCat = New System.Windows.Forms.LinkLabel
        Me.cMenuCat = New System.Windows.Forms.ContextMenu
        Me.mnuItemAllCat = New System.Windows.Forms.MenuItem
        Me.mnuItemFav = New System.Windows.Forms.MenuItem
        Me.cMenuCou = New System.Windows.Forms.ContextMenu
        Me.mnuItemAllCou = New System.Windows.Forms.MenuItem
        Me.cMenuLan = New System.Windows.Forms.ContextMenu
        Me.mnuItemAllLan = New System.Windows.Forms.MenuItem
        Me.FilterResPanel.SuspendLayout()
        Me.ResPanel1.SuspendLayout()
        Me.ListMenuPanel.SuspendLayout()
        Me.pnlSearchFilter.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlSearchSelection.SuspendLayout()
        Me.pnlFilterSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterResPanel
        '
        Me.FilterResPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterResPanel.Controls.Add(Me.ResPagesLbl)
        Me.FilterResPanel.Controls.Add(Me.panelNavigBottom)
        Me.FilterResPanel.Controls.Add(Me.panelNavigTop)
        Me.FilterResPanel.Controls.Add(Me.ResTitle)
        Me.FilterResPanel.Controls.Add(Me.Panel1)
        Me.FilterResPanel.Controls.Add(Me.ResPanel1)
        Me.FilterResPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterResPanel.Name = "FilterResPanel"
        Me.FilterResPanel.Size = New System.Drawing.Size(240, 244)
        '
        'ResPagesLbl
        '
        Me.ResPagesLbl.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ResPagesLbl.BackColor = System.Drawing.Color.White
        Me.ResPagesLbl.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ResPagesLbl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ResPagesLbl.Location = New System.Drawing.Point(122, 224)
        Me.ResPagesLbl.Name = "ResPagesLbl"
        Me.ResPagesLbl.Size = New System.Drawing.Size(80, 16)
        Me.ResPagesLbl.Text = "-/-"
        Me.ResPagesLbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'panelNavigBottom
        '
        Me.panelNavigBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelNavigBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.panelNavigBottom.Location = New System.Drawing.Point(0, 112)
        Me.panelNavigBottom.Name = "panelNavigBottom"
        Me.panelNavigBottom.Size = New System.Drawing.Size(240, 1)
        '
        'panelNavigTop
        '
        Me.panelNavigTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelNavigTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.panelNavigTop.Location = New System.Drawing.Point(0, 93)
        Me.panelNavigTop.Name = "panelNavigTop"
        Me.panelNavigTop.Size = New System.Drawing.Size(240, 1)
        '
        'ResTitle
        '
        Me.ResTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResTitle.BackColor = System.Drawing.Color.White
        Me.ResTitle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ResTitle.ForeColor = System.Drawing.Color.Black
        Me.ResTitle.Location = New System.Drawing.Point(0, 5)
        Me.ResTitle.Name = "ResTitle"
        Me.ResTitle.Size = New System.Drawing.Size(240, 18)
        Me.ResTitle.Text = "Filter"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(0, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(240, 3)
        '
        'ResPanel1
        '
        Me.ResPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResPanel1.Controls.Add(Me.ResPlay1)
        Me.ResPanel1.Controls.Add(Me.ResFav1)
        Me.ResPanel1.Controls.Add(Me.ResTagsLbl1)
        Me.ResPanel1.Controls.Add(Me.ResDescLbl1)
        Me.ResPanel1.Controls.Add(Me.ResItemLbl1)
        Me.ResPanel1.Controls.Add(Me.ResChanIDLbl1)
        Me.ResPanel1.Location = New System.Drawing.Point(0, 33)
        Me.ResPanel1.Name = "ResPanel1"
        Me.ResPanel1.Size = New System.Drawing.Size(240, 32)
        '
        'ResPlay1
        '
        Me.ResPlay1.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.ResPlay1.Location = New System.Drawing.Point(215, 5)
        Me.ResPlay1.Name = "ResPlay1"
        Me.ResPlay1.Size = New System.Drawing.Size(16, 16)
        Me.ResPlay1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ResPlay1.Visible = False
        '
        'ResFav1
        '
        Me.ResFav1.Location = New System.Drawing.Point(1, 0)
        Me.ResFav1.Name = "ResFav1"
        Me.ResFav1.Size = New System.Drawing.Size(17, 15)
        Me.ResFav1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ResFav1.Visible = False
        '
        'ResTagsLbl1
        '
        Me.ResTagsLbl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResTagsLbl1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ResTagsLbl1.Location = New System.Drawing.Point(135, 3)
        Me.ResTagsLbl1.Name = "ResTagsLbl1"
        Me.ResTagsLbl1.Size = New System.Drawing.Size(67, 14)
        Me.ResTagsLbl1.Text = "sports, es/es, golf"
        Me.ResTagsLbl1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ResTagsLbl1.Visible = False
        '
        'ResDescLbl1
        '
        Me.ResDescLbl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResDescLbl1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ResDescLbl1.Location = New System.Drawing.Point(20, 16)
        Me.ResDescLbl1.Name = "ResDescLbl1"
        Me.ResDescLbl1.Size = New System.Drawing.Size(194, 14)
        Me.ResDescLbl1.Text = "Dance music from the floor ..."
        '
        'ResItemLbl1
        '
        Me.ResItemLbl1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ResItemLbl1.Location = New System.Drawing.Point(20, 0)
        Me.ResItemLbl1.Name = "ResItemLbl1"
        Me.ResItemLbl1.Size = New System.Drawing.Size(220, 14)
        Me.ResItemLbl1.Text = "Energy Networks"
        '
        'ResChanIDLbl1
        '
        Me.ResChanIDLbl1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.ResChanIDLbl1.Location = New System.Drawing.Point(68, 2)
        Me.ResChanIDLbl1.Name = "ResChanIDLbl1"
        Me.ResChanIDLbl1.Size = New System.Drawing.Size(50, 10)
        Me.ResChanIDLbl1.Text = "ChanID"
        Me.ResChanIDLbl1.Visible = False
        '
        'ListMenuPanel
        '
        Me.ListMenuPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListMenuPanel.BackColor = System.Drawing.SystemColors.HotTrack
        Me.ListMenuPanel.Controls.Add(Me.PBPrevPage)
        Me.ListMenuPanel.Controls.Add(Me.PBSelection)
        Me.ListMenuPanel.Controls.Add(Me.PBBack)
        Me.ListMenuPanel.Controls.Add(Me.PBFilter)
        Me.ListMenuPanel.Controls.Add(Me.PBAddFav)
        Me.ListMenuPanel.Controls.Add(Me.PBNextPage)
        Me.ListMenuPanel.Controls.Add(Me.PBChanInfo)
        Me.ListMenuPanel.Location = New System.Drawing.Point(0, 239)
        Me.ListMenuPanel.Name = "ListMenuPanel"
        Me.ListMenuPanel.Size = New System.Drawing.Size(240, 55)
        '
        'PBPrevPage
        '
        Me.PBPrevPage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBPrevPage.Location = New System.Drawing.Point(122, 6)
        Me.PBPrevPage.Name = "PBPrevPage"
        Me.PBPrevPage.Size = New System.Drawing.Size(37, 49)
        Me.PBPrevPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBSelection
        '
        Me.PBSelection.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PBSelection.Enabled = False
        Me.PBSelection.Location = New System.Drawing.Point(3, 2)
        Me.PBSelection.Name = "PBSelection"
        Me.PBSelection.Size = New System.Drawing.Size(30, 3)
        Me.PBSelection.Visible = False
        '
        'PBBack
        '
        Me.PBBack.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBBack.Location = New System.Drawing.Point(202, 6)
        Me.PBBack.Name = "PBBack"
        Me.PBBack.Size = New System.Drawing.Size(37, 49)
        Me.PBBack.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBFilter
        '
        Me.PBFilter.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBFilter.Location = New System.Drawing.Point(2, 6)
        Me.PBFilter.Name = "PBFilter"
        Me.PBFilter.Size = New System.Drawing.Size(37, 49)
        Me.PBFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBAddFav
        '
        Me.PBAddFav.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBAddFav.Location = New System.Drawing.Point(42, 6)
        Me.PBAddFav.Name = "PBAddFav"
        Me.PBAddFav.Size = New System.Drawing.Size(37, 49)
        Me.PBAddFav.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBNextPage
        '
        Me.PBNextPage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBNextPage.Location = New System.Drawing.Point(162, 6)
        Me.PBNextPage.Name = "PBNextPage"
        Me.PBNextPage.Size = New System.Drawing.Size(37, 49)
        Me.PBNextPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PBChanInfo
        '
        Me.PBChanInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PBChanInfo.Location = New System.Drawing.Point(82, 6)
        Me.PBChanInfo.Name = "PBChanInfo"
        Me.PBChanInfo.Size = New System.Drawing.Size(37, 49)
        Me.PBChanInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pnlSearchFilter
        '
        Me.pnlSearchFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchFilter.BackColor = System.Drawing.Color.Black
        Me.pnlSearchFilter.Controls.Add(Me.pnlInput)
        Me.pnlSearchFilter.Controls.Add(Me.pnlSearch)
        Me.pnlSearchFilter.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearchFilter.Name = "pnlSearchFilter"
        Me.pnlSearchFilter.Size = New System.Drawing.Size(240, 294)
        Me.pnlSearchFilter.Visible = False
        '
        'pnlInput
        '
        Me.pnlInput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInput.BackColor = System.Drawing.Color.Black
        Me.pnlInput.Controls.Add(Me.bKey)
        Me.pnlInput.Location = New System.Drawing.Point(1, 267)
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
        Me.bKey.TabIndex = 0
        Me.bKey.Text = "Key"
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnlSearch.Controls.Add(Me.pnlSearchSelection)
        Me.pnlSearch.Controls.Add(Me.pnlFilterSelection)
        Me.pnlSearch.Location = New System.Drawing.Point(27, 33)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(190, 151)
        '
        'pnlSearchSelection
        '
        Me.pnlSearchSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchSelection.BackColor = System.Drawing.Color.White
        Me.pnlSearchSelection.Controls.Add(Me.bSearchOK)
        Me.pnlSearchSelection.Controls.Add(Me.bSearchListAll)
        Me.pnlSearchSelection.Controls.Add(Me.bSearchCancel)
        Me.pnlSearchSelection.Controls.Add(Me.tbSearchTerms)
        Me.pnlSearchSelection.Controls.Add(Me.Label1)
        Me.pnlSearchSelection.Controls.Add(Me.Label3)
        Me.pnlSearchSelection.Location = New System.Drawing.Point(2, 2)
        Me.pnlSearchSelection.Name = "pnlSearchSelection"
        Me.pnlSearchSelection.Size = New System.Drawing.Size(186, 147)
        '
        'bSearchOK
        '
        Me.bSearchOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bSearchOK.BackColor = System.Drawing.Color.White
        Me.bSearchOK.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.bSearchOK.Location = New System.Drawing.Point(133, 122)
        Me.bSearchOK.Name = "bSearchOK"
        Me.bSearchOK.Size = New System.Drawing.Size(45, 20)
        Me.bSearchOK.TabIndex = 4
        Me.bSearchOK.Text = "Ok"
        '
        'bSearchListAll
        '
        Me.bSearchListAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bSearchListAll.BackColor = System.Drawing.Color.White
        Me.bSearchListAll.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.bSearchListAll.Location = New System.Drawing.Point(69, 122)
        Me.bSearchListAll.Name = "bSearchListAll"
        Me.bSearchListAll.Size = New System.Drawing.Size(55, 20)
        Me.bSearchListAll.TabIndex = 6
        Me.bSearchListAll.Text = "List All"
        '
        'bSearchCancel
        '
        Me.bSearchCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bSearchCancel.BackColor = System.Drawing.Color.White
        Me.bSearchCancel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.bSearchCancel.Location = New System.Drawing.Point(7, 122)
        Me.bSearchCancel.Name = "bSearchCancel"
        Me.bSearchCancel.Size = New System.Drawing.Size(54, 20)
        Me.bSearchCancel.TabIndex = 5
        Me.bSearchCancel.Text = "Cancel"
        '
        'tbSearchTerms
        '
        Me.tbSearchTerms.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSearchTerms.ForeColor = System.Drawing.Color.Black
        Me.tbSearchTerms.Location = New System.Drawing.Point(7, 29)
        Me.tbSearchTerms.Name = "tbSearchTerms"
        Me.tbSearchTerms.Size = New System.Drawing.Size(170, 21)
        Me.tbSearchTerms.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(7, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.Text = "Search"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Italic)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 42)
        Me.Label3.Text = "You can enter text separated by blanks. theNorraria will look up in all channel in" & _
            "fo."
        '
        'pnlFilterSelection
        '
        Me.pnlFilterSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFilterSelection.BackColor = System.Drawing.Color.White
        Me.pnlFilterSelection.Controls.Add(Me.Label2)
        Me.pnlFilterSelection.Controls.Add(Me.Label4)
        Me.pnlFilterSelection.Controls.Add(Me.bFilterOk)
        Me.pnlFilterSelection.Controls.Add(Me.bFilterListAll)
        Me.pnlFilterSelection.Controls.Add(Me.bFilterCancel)
        Me.pnlFilterSelection.Controls.Add(Me.llFilterCou)
        Me.pnlFilterSelection.Controls.Add(Me.Panel7)
        Me.pnlFilterSelection.Controls.Add(Me.Panel8)
        Me.pnlFilterSelection.Controls.Add(Me.llFilterLan)
        Me.pnlFilterSelection.Controls.Add(Me.llFilterCat)
        Me.pnlFilterSelection.Location = New System.Drawing.Point(2, 2)
        Me.pnlFilterSelection.Name = "pnlFilterSelection"
        Me.pnlFilterSelection.Size = New System.Drawing.Size(186, 147)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(17, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 18)
        Me.Label2.Text = "Select tags to filter the TV list:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(17, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 20)
        Me.Label4.Text = "Filter"
        '
        'bFilterOk
        '
        Me.bFilterOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bFilterOk.BackColor = System.Drawing.Color.White
        Me.bFilterOk.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.bFilterOk.Location = New System.Drawing.Point(133, 122)
        Me.bFilterOk.Name = "bFilterOk"
        Me.bFilterOk.Size = New System.Drawing.Size(45, 20)
        Me.bFilterOk.TabIndex = 7
        Me.bFilterOk.Text = "Ok"
        '
        'bFilterListAll
        '
        Me.bFilterListAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bFilterListAll.BackColor = System.Drawing.Color.White
        Me.bFilterListAll.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.bFilterListAll.Location = New System.Drawing.Point(69, 122)
        Me.bFilterListAll.Name = "bFilterListAll"
        Me.bFilterListAll.Size = New System.Drawing.Size(55, 20)
        Me.bFilterListAll.TabIndex = 9
        Me.bFilterListAll.Text = "List All"
        '
        'bFilterCancel
        '
        Me.bFilterCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bFilterCancel.BackColor = System.Drawing.Color.White
        Me.bFilterCancel.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.bFilterCancel.Location = New System.Drawing.Point(7, 122)
        Me.bFilterCancel.Name = "bFilterCancel"
        Me.bFilterCancel.Size = New System.Drawing.Size(54, 20)
        Me.bFilterCancel.TabIndex = 8
        Me.bFilterCancel.Text = "Cancel"
        '
        'llFilterCou
        '
        Me.llFilterCou.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.llFilterCou.ForeColor = System.Drawing.Color.Black
        Me.llFilterCou.Location = New System.Drawing.Point(26, 68)
        Me.llFilterCou.Name = "llFilterCou"
        Me.llFilterCou.Size = New System.Drawing.Size(145, 18)
        Me.llFilterCou.TabIndex = 2
        Me.llFilterCou.Text = "All Countries..."
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(17, 88)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(155, 1)
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Panel8.Location = New System.Drawing.Point(17, 60)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(155, 1)
        '
        'llFilterLan
        '
        Me.llFilterLan.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.llFilterLan.ForeColor = System.Drawing.Color.Black
        Me.llFilterLan.Location = New System.Drawing.Point(26, 97)
        Me.llFilterLan.Name = "llFilterLan"
        Me.llFilterLan.Size = New System.Drawing.Size(145, 18)
        Me.llFilterLan.TabIndex = 3
        Me.llFilterLan.Text = "All Languages..."
        '
        'llFilterCat
        '
        Me.llFilterCat.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.llFilterCat.ForeColor = System.Drawing.Color.Black
        Me.llFilterCat.Location = New System.Drawing.Point(26, 42)
        Me.llFilterCat.Name = "llFilterCat"
        Me.llFilterCat.Size = New System.Drawing.Size(145, 15)
        Me.llFilterCat.TabIndex = 1
        Me.llFilterCat.Text = "All Categories..."
        '
        'cMenuCat
        '
        Me.cMenuCat.MenuItems.Add(Me.mnuItemAllCat)
        Me.cMenuCat.MenuItems.Add(Me.mnuItemFav)
        '
        'mnuItemAllCat
        '
        Me.mnuItemAllCat.Text = "All Categories"
        '
        'mnuItemFav
        '
        Me.mnuItemFav.Text = "Favorites"
        '
        'cMenuCou
        '
        Me.cMenuCou.MenuItems.Add(Me.mnuItemAllCou)
        '
        'mnuItemAllCou
        '
        Me.mnuItemAllCou.Text = "All Countries"
        '
        'cMenuLan
        '
        Me.cMenuLan.MenuItems.Add(Me.mnuItemAllLan)
        '
        'mnuItemAllLan
        '
        Me.mnuItemAllLan.Text = "All Languages"
        '
        'ChanShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSearchFilter)
        Me.Controls.Add(Me.FilterResPanel)
        Me.Controls.Add(Me.ListMenuPanel)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "ChanShow"
        Me.Text = "TV List"
        Me.FilterResPanel.ResumeLayout(False)
        Me.ResPanel1.ResumeLayout(False)
        Me.ListMenuPanel.ResumeLayout(False)
        Me.pnlSearchFilter.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearchSelection.ResumeLayout(False)
        Me.pnlFilterSelection.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FilterResPanel As System.Windows.Forms.Panel
    Friend WithEvents ListMenuPanel As System.Windows.Forms.Panel
    Friend WithEvents PBBack As System.Windows.Forms.PictureBox
    Friend WithEvents PBFilter As System.Windows.Forms.PictureBox
    Friend WithEvents PBAddFav As System.Windows.Forms.PictureBox
    Friend WithEvents PBNextPage As System.Windows.Forms.PictureBox
    Friend WithEvents PBChanInfo As System.Windows.Forms.PictureBox
    Friend WithEvents ResPanel1 As System.Windows.Forms.Panel
    Friend WithEvents ResItemLbl1 As System.Windows.Forms.Label
    Friend WithEvents ResDescLbl1 As System.Windows.Forms.Label
    Friend WithEvents ResTagsLbl1 As System.Windows.Forms.Label
    Friend WithEvents ResChanIDLbl1 As System.Windows.Forms.Label
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents ResFav1 As System.Windows.Forms.PictureBox
    Friend WithEvents PBSelection As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ResTitle As System.Windows.Forms.Label
    Friend WithEvents panelNavigBottom As System.Windows.Forms.Panel
    Friend WithEvents panelNavigTop As System.Windows.Forms.Panel
    Friend WithEvents ResPlay1 As System.Windows.Forms.PictureBox
    Friend WithEvents PBPrevPage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSearchFilter As System.Windows.Forms.Panel
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents pnlSearchSelection As System.Windows.Forms.Panel
    Friend WithEvents bSearchListAll As System.Windows.Forms.Button
    Friend WithEvents bSearchOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bSearchCancel As System.Windows.Forms.Button
    Friend WithEvents cMenuCat As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuItemAllCat As System.Windows.Forms.MenuItem
    Friend WithEvents cMenuCou As System.Windows.Forms.ContextMenu
    Friend WithEvents cMenuLan As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuItemFav As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemAllCou As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemAllLan As System.Windows.Forms.MenuItem
    Friend WithEvents ResPagesLbl As System.Windows.Forms.Label
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents bKey As System.Windows.Forms.Button
    Friend WithEvents tbSearchTerms As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlFilterSelection As System.Windows.Forms.Panel
    Friend WithEvents bFilterOk As System.Windows.Forms.Button
    Friend WithEvents bFilterListAll As System.Windows.Forms.Button
    Friend WithEvents bFilterCancel As System.Windows.Forms.Button
    Friend WithEvents llFilterCou As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents llFilterLan As System.Windows.Forms.LinkLabel
    Friend WithEvents llFilterCat As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
