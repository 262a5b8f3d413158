' Stand-in for Microsoft.WindowsMobile.PocketOutlook's SMS sending. There is no phone here:
' Send writes the number and the message to standard output, where a run can read it.
Namespace Microsoft.WindowsMobile.PocketOutlook

    Public Class Recipient
        Public ReadOnly Address As String

        Public Sub New(ByVal address As String)
            Me.Address = address
        End Sub
    End Class

    Public Class SmsMessage
        Public Body As String = ""
        Public ReadOnly [To] As New List(Of Recipient)

        Public Sub Send()
            For Each r As Recipient In [To]
                Console.Out.WriteLine("SMS to " & r.Address & ": " & Body)
            Next
            Console.Out.Flush()
        End Sub
    End Class

End Namespace
