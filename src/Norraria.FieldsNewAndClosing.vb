' Declares the controls and state fields of the Norraria form and handles its start-up and first
' close. The constructor opens a Starter window owned by the form, loads settings through
' initFromRegistry, sets the version text and pumps messages so that window paints before
' InitializeComponent builds the controls. On the first Closing event the handler runs a one-time
' shutdown: it shows a second Starter window, releases the three SystemState watchers, aborts the
' worker threads, updates the registry, sends a logout request and stops the player, then cancels
' that close. The firstDispose flag makes this shutdown run once, and every close, first or not,
' turns on tmrDispose.
Option Explicit On
Option Strict On

Imports Microsoft.WindowsMobile.Status
Imports System.Threading
Imports Microsoft.Win32
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsCE.Forms
Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

#Region "Variable declarations"
    Friend WithEvents pnlLostPass As System.Windows.Forms.Panel
    Friend WithEvents bLostPass As System.Windows.Forms.Button
    Friend WithEvents tbMailLostPass As System.Windows.Forms.TextBox
    Friend WithEvents lLostPassText As System.Windows.Forms.Label
    Friend WithEvents lLostPass As System.Windows.Forms.Label
    Friend WithEvents PBManage As System.Windows.Forms.PictureBox
    Friend WithEvents llTerms As System.Windows.Forms.LinkLabel
    Friend WithEvents Browser As System.Windows.Forms.WebBrowser
    Friend WithEvents bRCancel As System.Windows.Forms.Button
    Friend WithEvents pbListSelect4 As System.Windows.Forms.PictureBox
    Friend WithEvents bLostPassCancel As System.Windows.Forms.Button
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents bKey As System.Windows.Forms.Button
    Friend WithEvents PBFAddRemoveFav As System.Windows.Forms.PictureBox

    'Reg screen
    Friend WithEvents pnlRConfirm As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents tbRConfirm As System.Windows.Forms.TextBox
    Friend WithEvents bRConfirmYes As System.Windows.Forms.Button
    Friend WithEvents lbRConfirm As System.Windows.Forms.Label
    Friend WithEvents bRConfirmNo As System.Windows.Forms.Button
    Friend WithEvents tmrLowFramerateOSD As System.Windows.Forms.Timer
    Friend WithEvents lblNoFavs As System.Windows.Forms.Label
    Friend WithEvents btnRetryNo As System.Windows.Forms.Button
    Friend WithEvents btnRetryYes As System.Windows.Forms.Button
    Friend WithEvents tmrOSD2Animation As System.Windows.Forms.Timer
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlSeparator As System.Windows.Forms.Panel

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tbAdditionalCosts As System.Windows.Forms.TextBox
    Friend WithEvents llSendMail As System.Windows.Forms.LinkLabel
    Friend WithEvents ilIconsSquare As System.Windows.Forms.ImageList
    Friend WithEvents tbRDOBYear As System.Windows.Forms.TextBox
    Friend WithEvents tbRDOBDay As System.Windows.Forms.TextBox
    Friend WithEvents tbRDOBMonth As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tmrTimeout As System.Windows.Forms.Timer
    Friend WithEvents RadioButtonSex2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSex1 As System.Windows.Forms.RadioButton
    Friend WithEvents cbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cbMails As System.Windows.Forms.CheckBox

    Dim selMenuItem As Integer = 0
    Dim selFavState As Integer = 1
    Dim selFavIndex As Integer = 0
    Dim selFavItem As Integer = 0

    ''' <summary>
    ''' VB array declarations give the upper index, so each channel array holds CHANLIST_FIELDS + 1
    ''' strings, indexed 0 through CHANLIST_FIELDS.
    ''' </summary>
    Friend presentChannel(CHANLIST_FIELDS) As String
    Dim futureChannel(CHANLIST_FIELDS) As String

    Dim bannerActive As Boolean = True
    Dim bannerPresentPos, bannerFuturePos As Integer

    ''' <summary>
    ''' An upper bound of 3 gives four slots, indices 0 to 3, in each of the two fav arrays.
    ''' </summary>
    Dim favButtonsTB(3) As TextBox
    Dim favbuttonspb(3) As PictureBox
    Dim favStart As Integer = 1

    Dim prevWMPStatus As String = String.Empty
    Dim wmpSwitchDone As Boolean = True

    Dim bgBufferDone As Boolean = False

    Friend allChanListParsed As Boolean = False

    Dim frZeroCounter As Integer = 0, waitingCounter As Integer = 0
    Dim OSD2AnimationCount As Integer = 0

    Dim labelheader As String = ""

    Dim logging As Boolean = False
    Dim hora As Date = Date.Now

    ''' <summary>
    ''' True until the first Closing pass finishes its shutdown steps; after that, Closing skips
    ''' them and no longer cancels the close.
    ''' </summary>
    Dim firstDispose As Boolean = True

    'LowFR
    Dim lowFramerate As Boolean = False
    Dim logbuff As String = ""

    Public WithEvents networkWatcher As SystemState = Nothing
    Public WithEvents keyboardWatcher As SystemState = Nothing
    Public WithEvents bluetoothWatcher As SystemState = Nothing

    Dim trd1 As Thread = Nothing
    Dim networkThread As Thread = Nothing
    Dim versionThread As Thread = Nothing
    Dim statsThread As Thread = Nothing
    Dim localizationThread As Thread = Nothing

    Dim m_bLocalizationEnd As Boolean = False

    Dim starterform As Starter

    Public Sub New()

        ' This call is required by the Windows Form Designer.


        'Show starter window
        starterform = New Starter
        starterform.Owner = Me
        starterform.Show()

        initFromRegistry()

        ' Substring(0, 4) keeps the first four characters, so "2.15.1" becomes "2.15"; a stored
        ' value shorter than four characters makes Substring throw ArgumentOutOfRangeException
        ' here.
        If (m_bJustUpdated) Then
            m_strUpdateToVersion = m_strUpdateToVersion.Substring(0, 4)
            starterform.lblVersion.Text = "Updated to version " & m_strUpdateToVersion & "!"
            ' DoEvents lets the Starter window repaint with the new text right away, since the UI
            ' thread stays busy until this constructor returns.
            System.Windows.Forms.Application.DoEvents()
        Else
            starterform.lblVersion.Text = "version " & m_strVersion
        End If

        starterform.Loading2.Text = "Initializing Player..."
        ' Pumping messages here makes the loading text visible before InitializeComponent, which
        ' may take a while, blocks the UI thread again.
        System.Windows.Forms.Application.DoEvents()

        InitializeComponent()

    End Sub

    Private Sub Norraria_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Only the first Closing event enters this block; later events go straight to enabling
        ' tmrDispose.
        If firstDispose Then

            InputPanel1.Enabled = False


            ' A fresh Starter instance with m_bShowByeBye set is shown during shutdown, and the
            ' DoEvents call below lets it paint before the blocking steps run.
            Dim splash As New Starter
            splash.m_bShowByeBye = True

            splash.Show()

            System.Windows.Forms.Application.DoEvents()


            ' Each watcher field starts as Nothing, so it is disposed only if it was actually
            ' created.
            If (networkWatcher IsNot Nothing) Then
                networkWatcher.Dispose()
            End If

            If (keyboardWatcher IsNot Nothing) Then
                keyboardWatcher.Dispose()
            End If

            If (bluetoothWatcher IsNot Nothing) Then
                bluetoothWatcher.Dispose()
            End If

            ' The empty Catch swallows any failure, so an exception from one Abort skips the
            ' remaining aborts in this block, but shutdown still goes on to the registry updates.
            Try
                If (trd1 IsNot Nothing) Then
                    trd1.Abort()
                End If

                If (networkThread IsNot Nothing) Then
                    networkThread.Abort()
                End If

                If (versionThread IsNot Nothing) Then
                    versionThread.Abort()
                End If

                If (statsThread IsNot Nothing) Then
                    statsThread.Abort()
                End If

                If (localizationThread IsNot Nothing) Then
                    localizationThread.Abort()
                End If
            Catch ex As Exception

            End Try

            UpdateRegistry(3)
            UpdateRegistry(2)

            serverRequest(reqType.LOGOUT, Nothing)
            CurrentAxWMP.Ctlcontrols.stop()
            firstDispose = False
            ' Cancelling keeps the form open after this first pass; since firstDispose is now
            ' False, the next Closing event is not cancelled.
            e.Cancel = True
        End If

        ' Reached on every Closing event, including the first one, whose close was cancelled
        ' above.
        tmrDispose.Enabled = True

    End Sub

#End Region

End Class
