' Shows a splash form. On load it can reveal a goodbye panel with the version text, picks a high-
' or low-resolution logo by screen width, and scales and centers the main logo using correctSize,
' which steps the image size toward the form's bounds.
Partial Public Class Starter

    Public m_bShowHelp As Boolean
    Public m_bShowByeBye As Boolean = False

    Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
    End Sub

    Private Sub Starter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim deviceScreenWidth As Integer = screen.primaryscreen.bounds.width

        ' The loading captions are blanked so only the goodbye panel and version text show.
        If m_bShowByeBye = True Then
            Loading3.Visible = True
            Loading3.BringToFront()
            Loading.Text = ""
            Loading2.Text = ""
            lblVersion.Text = "version " & m_strVersion
        End If

        If deviceScreenWidth > 456 Then
            PBLogoLow.Visible = False
            PBLogoHi.Visible = True
            PBLogoHi.BringToFront()
        Else
            PBLogoHi.Visible = False
            PBLogoLow.Visible = True
            PBLogoLow.BringToFront()
        End If
        PBLogo.Image = ImageList3.Images(0)
        Dim rect As Rectangle = correctSize(PBLogo.Width, PBLogo.Height)
        PBLogo.Location = new Point(rect.X, rect.Y)
        PBLogo.Visible = true
        PBLogo.BringToFront()
        lblVersion.BringToFront()
    End Sub


    Private Function correctSize(ByVal wid As Integer, ByVal hei As Integer) As Rectangle
        ' Grows both sides 10% at a time until both reach the form size, then shrinks them until
        ' neither exceeds it; each step rounds back to Integer.
        While wid < Me.Bounds.Width Or hei < Me.Bounds.Height
            wid*=1.1
            hei*=1.1
        End While
        While wid > Me.Bounds.Width Or hei > Me.Bounds.Height
            wid*=0.9
            hei*=0.9
        End While
        Dim x As Integer = (Me.Bounds.Width - wid) / 2
        ' Centers vertically in the height left after both loading labels, with the version
        ' label's height added back.
        Dim y As Integer = (Me.Bounds.Height - Loading.Height - Loading2.Height + lblVersion.Height - hei) / 2
        Return New Rectangle(x, y, wid, hei)
    End Function
        
    Private Function fitWidth(ByVal pb As PictureBox) As Rectangle
        Dim height As Integer = pb.Height
        Dim width As Integer = pb.Width
        Dim y As Integer
        Dim x As Integer

        'expand 
        While width < Me.Bounds.Width
            width = width * 1.05
            height = height * 1.05
        End While

        'shrink 
        While width > Me.Bounds.Width
            width = width * 0.95
            height = height * 0.95
        End While

        ' Only the width is matched, so a tall image gets a negative y: it is centered vertically,
        ' then moved down 25 pixels.
        y = (0 - (height - Me.Bounds.Height) / 2) + 25
        x = (Me.Bounds.Width - width) / 2

        Return New Rectangle(x, y, width, height)
    End Function
End Class
