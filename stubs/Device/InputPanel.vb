' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the phone's soft keyboard. There is no
' keyboard to draw here: it keeps the Enabled state, raises EnabledChanged, and reports the
' screen's working area less the keyboard's height while it is enabled.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Inherits System.ComponentModel.Component

        ''' <summary>Height of the soft keyboard on a 240x320 screen.</summary>
        Public Const KeyboardHeight As Integer = 80

        Private enabledValue As Boolean = False

        Public Event EnabledChanged As EventHandler

        Public Property Enabled() As Boolean
            Get
                Return enabledValue
            End Get
            Set(ByVal value As Boolean)
                If value <> enabledValue Then
                    enabledValue = value
                    RaiseEvent EnabledChanged(Me, EventArgs.Empty)
                End If
            End Set
        End Property

        Public ReadOnly Property VisibleDesktop() As Rectangle
            Get
                Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                If enabledValue Then
                    area.Height -= KeyboardHeight
                End If
                Return area
            End Get
        End Property
    End Class

End Namespace
