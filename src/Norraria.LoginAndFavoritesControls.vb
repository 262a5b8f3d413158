' Declares the Norraria form's buttons, text boxes, labels, panels, picture boxes, timers and
' image list as Friend WithEvents fields. Nothing here creates them, so each field holds Nothing
' until a control is assigned, and property access or event wiring only works after that. Because
' the fields are WithEvents, any Handles clause in the partial class binds to whatever control the
' field currently holds, and assigning a new instance moves those handlers to it.
Imports System.IO.IsolatedStorage
Imports System.Threading
Imports System.Text.Encoding
Imports System.Drawing
Imports System.Drawing.Point
Imports System.Media

Imports Microsoft.WindowsCE.Forms
Imports Microsoft.WindowsMobile.Status
Imports WMPLib

Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

#Region "Frm Vars"
    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents bLogin As System.Windows.Forms.Button
    Friend WithEvents bRegister As System.Windows.Forms.Button
    Friend WithEvents lLogin As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbPass As System.Windows.Forms.TextBox
    Friend WithEvents tbUser As System.Windows.Forms.TextBox
    Friend WithEvents cbRemember As System.Windows.Forms.CheckBox
    Friend WithEvents RegisterPanel As System.Windows.Forms.Panel
    Friend WithEvents bRRegister As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbRMail As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbRPassConfirm As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbRPass As System.Windows.Forms.TextBox
    Friend WithEvents tbRUser As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbTerms As System.Windows.Forms.CheckBox
    Friend WithEvents lErrorHeader As System.Windows.Forms.Label
    Friend WithEvents PBShowFavs As System.Windows.Forms.PictureBox
    Friend WithEvents pnlListSelection As System.Windows.Forms.Panel
    Friend WithEvents pbListSelect3 As System.Windows.Forms.PictureBox
    Friend WithEvents pbListSelect2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbListSelect1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The favourite slots pair tbFavN with PBFavBGN for N from 0 to 3, while the list selector
    ''' boxes are numbered 1 to 3, so the two sets do not share a base index.
    ''' </summary>
    Friend WithEvents PBFavBG0 As System.Windows.Forms.PictureBox
    Friend WithEvents ilFavBG As System.Windows.Forms.ImageList
    Friend WithEvents tbFav0 As System.Windows.Forms.TextBox
    Friend WithEvents tbFav3 As System.Windows.Forms.TextBox
    Friend WithEvents PBFavBG3 As System.Windows.Forms.PictureBox
    Friend WithEvents tbFav2 As System.Windows.Forms.TextBox
    Friend WithEvents PBFavBG2 As System.Windows.Forms.PictureBox
    Friend WithEvents tbFav1 As System.Windows.Forms.TextBox
    Friend WithEvents PBFavBG1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread only while Enabled and while the
    ''' message loop runs, so its handlers can touch these controls directly, but a slow handler
    ''' freezes the form.
    ''' </summary>
    Friend WithEvents tmrCheckUpdates As System.Windows.Forms.Timer
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents pnlLoginRegister As System.Windows.Forms.Panel
    Friend WithEvents pnlSignUpForm As System.Windows.Forms.Panel
    Friend WithEvents ResPagesLbl As System.Windows.Forms.Label
    ''' <summary>
    ''' The same UI-thread timer rules apply here and to tmrStats.
    ''' </summary>
    Friend WithEvents tmrBannerActivation As System.Windows.Forms.Timer
    Friend WithEvents pnlTerms As System.Windows.Forms.Panel
    Friend WithEvents bRTermsBack As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tmrStats As System.Windows.Forms.Timer
    Friend WithEvents pnlLoginError As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents bErrorOK As System.Windows.Forms.Button
    Friend WithEvents tbErrorMessage As System.Windows.Forms.TextBox
    Friend WithEvents pnlSignUp As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Handles clause names the field itself, so renaming this or any other WithEvents field
    ''' means renaming it in every clause that refers to it.
    ''' </summary>
    Friend WithEvents llLostPass As System.Windows.Forms.LinkLabel
#End Region

End Class
