Imports System.Text

''' <summary>
''' Holds the state handed between the steps of one asynchronous web request, so each callback
''' can pick up the request, response, stream and partial text.
''' </summary>
Friend NotInheritable Class RequestState
    Public Property RequestData() As StringBuilder
        Get
            Return requestDataValue
        End Get
        Set(ByVal value As StringBuilder)
            requestDataValue = Value
        End Set
    End Property
    Private requestDataValue As New StringBuilder("")

    Public Property ReadBuffer() As Byte()
        Get
            Return bufferValue
        End Get
        Set(ByVal value As Byte())
            bufferValue = Value
        End Set
    End Property
    ''' <summary>
    ''' A VB array bound is the upper index, so this buffer holds 1025 bytes.
    ''' </summary>
    Private bufferValue As Byte() = New [Byte](1024) {}

    Public Property Request() As System.Net.HttpWebRequest
        Get
            Return requestValue
        End Get
        Set(ByVal value As System.Net.HttpWebRequest)
            requestValue = Value
        End Set
    End Property
    Private requestValue As System.Net.HttpWebRequest
    Public Property Type() As Integer
        Get
            Return typeValue
        End Get
        Set(ByVal value As Integer)
            typeValue = value
        End Set
    End Property
    Private typeValue As Integer
    Public Property Response() As System.Net.HttpWebResponse
        Get
            Return responseValue
        End Get
        Set(ByVal value As System.Net.HttpWebResponse)
            responseValue = Value
        End Set
    End Property
    Private responseValue As System.Net.HttpWebResponse

    Public Property ResponseStream() As System.IO.Stream
        Get
            Return responseStreamValue
        End Get
        Set(ByVal value As System.IO.Stream)
            responseStreamValue = Value
        End Set
    End Property
    Private responseStreamValue As System.IO.Stream

    Public Property DataDecoder() As Decoder
        Get
            Return decoderValue
        End Get
        Set(ByVal value As Decoder)
            decoderValue = Value
        End Set
    End Property
    ''' <summary>
    ''' A Decoder keeps the bytes of a UTF-8 character split across two reads and completes it
    ''' on the next call, which decoding each chunk separately would lose.
    ''' </summary>
    Private decoderValue As Decoder = System.Text.Encoding.UTF8.GetDecoder
End Class
