<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Starter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Starter))
        Me.PBLogoHi = New System.Windows.Forms.PictureBox
        Me.Loading = New System.Windows.Forms.Label
        Me.Loading2 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.Loading3 = New System.Windows.Forms.Label
        Me.PBLogoLow = New System.Windows.Forms.PictureBox
        Me.PBLogo = New System.Windows.Forms.PictureBox()
        Me.ImageList3 = New System.Windows.Forms.ImageList()
        Me.SuspendLayout()
        '
        'PBLogoHi
        '
        Me.PBLogoHi.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBLogoHi.BackColor = System.Drawing.Color.Black
        Me.PBLogoHi.Image = CType(resources.GetObject("PBLogoHi.Image"), System.Drawing.Image)
        Me.PBLogoHi.Location = New System.Drawing.Point(6, 90)
        Me.PBLogoHi.Name = "PBLogoHi"
        Me.PBLogoHi.Size = New System.Drawing.Size(228, 113)
        Me.PBLogoHi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBLogoHi.Visible = False
        '
        'PBLogo
        '
        Me.PBLogo.Location = New System.Drawing.Point(6, 57)
        Me.PBLogo.Name = "PBLogo"
        Me.PBLogo.Size = New System.Drawing.Size(228, 73)
        Me.PBLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBLogo.Visible = False
        '
        'Loading
        '
        Me.Loading.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Loading.BackColor = System.Drawing.Color.Black
        Me.Loading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Loading.Location = New System.Drawing.Point(0, 255)
        Me.Loading.Name = "Loading"
        Me.Loading.Size = New System.Drawing.Size(240, 18)
        Me.Loading.Text = "Loading. Please wait..."
        Me.Loading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Loading2
        '
        Me.Loading2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Loading2.BackColor = System.Drawing.Color.Black
        Me.Loading2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Loading2.Location = New System.Drawing.Point(0, 273)
        Me.Loading2.Name = "Loading2"
        Me.Loading2.Size = New System.Drawing.Size(240, 18)
        Me.Loading2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImageList3
        '
        Me.ImageList3.ImageSize = New System.Drawing.Size(228, 73)
        Me.ImageList3.Images.Clear()
        Me.ImageList3.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.BackColor = System.Drawing.Color.Black
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(240, 18)
        Me.lblVersion.Text = "version "
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Loading3
        '
        Me.Loading3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Loading3.BackColor = System.Drawing.Color.Black
        Me.Loading3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.Loading3.Location = New System.Drawing.Point(0, 237)
        Me.Loading3.Name = "Loading3"
        Me.Loading3.Size = New System.Drawing.Size(240, 18)
        Me.Loading3.Text = "Bye, Bye..."
        Me.Loading3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Loading3.Visible = False
        '
        'PBLogoLow
        '
        Me.PBLogoLow.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PBLogoLow.BackColor = System.Drawing.Color.Black
        Me.PBLogoLow.Image = CType(resources.GetObject("PBLogoLow.Image"), System.Drawing.Image)
        Me.PBLogoLow.Location = New System.Drawing.Point(6, 110)
        Me.PBLogoLow.Name = "PBLogoLow"
        Me.PBLogoLow.Size = New System.Drawing.Size(228, 73)
        Me.PBLogoLow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBLogoLow.Visible = False
        '
        'Starter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.PBLogoLow)
        Me.Controls.Add(Me.PBLogoHi)
        Me.Controls.Add(Me.PBLogo)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Loading)
        Me.Controls.Add(Me.Loading2)
        Me.Controls.Add(Me.Loading3)
        Me.MinimizeBox = False
        Me.Name = "Starter"
        Me.Text = "theNorraria"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PBLogoHi As System.Windows.Forms.PictureBox
    Friend WithEvents Loading As System.Windows.Forms.Label
    Friend WithEvents Loading2 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Loading3 As System.Windows.Forms.Label
    Friend WithEvents PBLogoLow As System.Windows.Forms.PictureBox
    Friend WithEvents PBLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
End Class
