Partial Public Class Starter

    Sub New()
        ' The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()
    End Sub

    Private Sub Starter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If true = m_bShowByeBye Then
            Loading3.Visible = true
            Loading.Text = ""
            Loading2.Text = ""
            lblVersion.Text = "version " & Globals.m_strVersion
        End If
        ' ImageList3 must hold at least one image.
        PBLogo.Image = ImageList3.Images(0)
        Dim rect As Rectangle = correctSize(PBLogo.Width, PBLogo.Height)
        PBLogo.Location = new Point(rect.X, rect.Y)
        PBLogo.Visible = true
        PBLogo.BringToFront()
        lblVersion.BringToFront()
    End Sub

    ''' <summary>
    ''' Grows in 10% steps until both sides reach the form bounds, then shrinks in 10% steps until
    ''' both fit. A size of zero never grows, so both must be nonzero.
    ''' </summary>
    Private Function correctSize(ByVal wid As Integer, ByVal hei As Integer) As Rectangle
        While wid < Me.Bounds.Width Or hei < Me.Bounds.Height
            wid*=1.1
            hei*=1.1
        End While
        While wid > Me.Bounds.Width Or hei > Me.Bounds.Height
            wid*=0.9
            hei*=0.9
        End While
        Dim x As Integer = (Me.Bounds.Width - wid) / 2
        ' With all three labels 18 pixels high this is (form height - 18 - hei) / 2.
        Dim y As Integer = (Me.Bounds.Height - Loading.Height - Loading2.Height + lblVersion.Height - hei) / 2
        Dim rec As New Rectangle(x,y,wid,hei)
        Return rec
    End Function
        
    Private Function fitWidth(pb As PictureBox) As Rectangle
        Dim hei As Integer = pb.Height
        Dim wid As Integer = pb.Width
        While wid < Me.Bounds.Width
            wid*=1.05
            hei*=1.05
        End While
        While wid > Me.Bounds.Width
            wid*=0.95
            hei*=0.95
        End While
        Dim y As Integer = 0 - (hei - Me.Bounds.Height) / 2 + 25
        Dim x As Integer = (Me.Bounds.Width - wid) / 2
        Dim rec As New Rectangle(x, y, wid, hei)
        Return rec
    End Function
End Class
