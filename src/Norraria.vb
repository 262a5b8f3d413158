' Declares the form's controls as Friend WithEvents fields, so that methods of this partial class
' can bind to their events through Handles clauses; this part holds no logic and creates none of
' the controls.
Imports System.Threading
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsMobile.Status
Imports AxWMPLib
Imports Microsoft.WindowsCE.Forms
Imports System.Media

Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

#Region "Controls"
    ''' <summary>
    ''' Each timer here is a Windows Forms timer, so its Tick event is raised on the UI thread and
    ''' its handlers can touch the other controls directly.
    ''' </summary>
    Friend WithEvents tmrMessage As System.Windows.Forms.Timer
    Friend WithEvents OSD2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both players are ActiveX host wrappers from the AxWMPLib interop assembly, so each one keeps
    ''' its own playback state and raises its own events, separate from the other.
    ''' </summary>
    Friend WithEvents AxWMP2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents AxWMP1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents PBAddRemoveFav As System.Windows.Forms.PictureBox
    Friend WithEvents tmrMenu As System.Windows.Forms.Timer
    Friend WithEvents PBFullScreen As System.Windows.Forms.PictureBox
    Friend WithEvents PBShowProperties As System.Windows.Forms.PictureBox
    Friend WithEvents PBChanList As System.Windows.Forms.PictureBox
    Friend WithEvents PBChanInfo As System.Windows.Forms.PictureBox
    Friend WithEvents PBFavRight As System.Windows.Forms.PictureBox
    Friend WithEvents PBFavLeft As System.Windows.Forms.PictureBox
    Friend WithEvents tmrNetwork As System.Windows.Forms.Timer
    Friend WithEvents tmrPlay As System.Windows.Forms.Timer
    Friend WithEvents pnlMenu As System.Windows.Forms.Panel
    Friend WithEvents pnlFavs As System.Windows.Forms.Panel
    Friend WithEvents OSD1 As System.Windows.Forms.Label
    Friend WithEvents PBBack As System.Windows.Forms.PictureBox
    Friend WithEvents tmrFramerate As System.Windows.Forms.Timer
    Friend WithEvents pnlDummyBar As System.Windows.Forms.Panel
    Friend WithEvents PBVolumeDown As System.Windows.Forms.PictureBox
    Friend WithEvents PBChannelUp As System.Windows.Forms.PictureBox
    Friend WithEvents PBVolumeUp As System.Windows.Forms.PictureBox
    Friend WithEvents PBChannelDown As System.Windows.Forms.PictureBox
    Friend WithEvents tmrDispose As System.Windows.Forms.Timer
    Friend WithEvents PBDummyInfo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The InputPanel stands for the Windows CE soft input panel; its EnabledChanged event tells
    ''' the form when the on-screen keyboard opens or closes, so the layout can be adjusted.
    ''' </summary>
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents pnlSysMenu As System.Windows.Forms.Panel
    Friend WithEvents BAdvancedMenu As System.Windows.Forms.Button
    Friend WithEvents BDummyMenu As System.Windows.Forms.Button
    ''' <summary>
    ''' Image lists hold bitmaps by index, so reordering their images changes which picture each
    ''' index shows wherever that index is used.
    ''' </summary>
    Friend WithEvents ilIconsRect As System.Windows.Forms.ImageList
    Friend WithEvents pnlBanner As System.Windows.Forms.Panel
    Friend WithEvents lBanner As System.Windows.Forms.Label
    Friend WithEvents tmrBannerOff As System.Windows.Forms.Timer
    Friend WithEvents Action As System.Windows.Forms.Button
    Friend WithEvents ilButtons As System.Windows.Forms.ImageList
    Friend WithEvents PBSelection As System.Windows.Forms.PictureBox
    Friend WithEvents PBSelectionDummy As System.Windows.Forms.PictureBox
    Friend WithEvents ilBannerImages As System.Windows.Forms.ImageList
    Friend WithEvents PBBanner As System.Windows.Forms.PictureBox
    Friend WithEvents PBSelectionFav As System.Windows.Forms.PictureBox
    Friend WithEvents PBDummyPlayStop As System.Windows.Forms.PictureBox
    Friend WithEvents PBSearch As System.Windows.Forms.PictureBox
    Friend WithEvents pbMiniIcon As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Declaration order here has no effect on z-order, which follows the order controls are added
    ''' to their container.
    ''' </summary>
    Friend WithEvents pnlLoginForm As System.Windows.Forms.Panel
#End Region

End Class
