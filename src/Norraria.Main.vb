' Starts the app on the default Norraria form instance and, when the form is disposed, releases
' its two AxWMP controls and component container before the base form's cleanup.
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports System.Environment
Imports Microsoft.WindowsMobile.Status
Imports Microsoft.WindowsMobile.PocketOutlook
Imports Microsoft.WindowsMobile.PocketOutlook.MessageInterception

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Norraria
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Private Const MENU_TIMER_INTERVAL As Integer = 4000
    Private Const MESSAGE_TIMER_INTERVAL As Integer = 3000
    Public CurrentChannel As Integer
    Dim buffering As Boolean

    ''' <summary>
    ''' Application.Run blocks until this form closes, and using My.Forms keeps the running form
    ''' reachable as My.Forms.Norraria.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(My.Forms.Norraria)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The AxWMP controls are disposed only when components exists.
            If Not (components Is Nothing) Then
                Me.AxWMP1.Dispose()
                Me.AxWMP2.Dispose()
                components.Dispose()
                System.GC.Collect()
            End If
        End If
        ' Runs for both explicit disposal and finalization.
        MyBase.Dispose(disposing)
    End Sub
End Class
