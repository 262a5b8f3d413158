' Carries one HTTP request through asynchronous steps: the request, its response and response
' stream, a read buffer, a StringBuilder for decoded text, a UTF-8 decoder and an integer tag.
' Each value sits behind a plain read/write property, so one instance can be passed between
' callbacks.
Imports System.Net
Imports System.IO
Imports System.Text
Friend NotInheritable Class RequestState

   ' This class stores the State of the request.

   Private requestDataValue As StringBuilder
   ''' <summary>
   ''' Array bounds are inclusive in Visual Basic, so this buffer holds 1025 bytes.
   ''' </summary>
   Private bufferValue(1024) As Byte
   Private typeValue As Integer

   Dim requestValue As HttpWebRequest
   Dim responseValue As HttpWebResponse
   Dim responseStreamValue As Stream
   'Create Decoder for appropriate enoding type.
   Dim decoderValue As Decoder = Encoding.UTF8.GetDecoder()


   Public Property RequestData() As StringBuilder
      Get
         Return requestDataValue
      End Get
      Set(ByVal value As StringBuilder)
         requestDataValue = value
      End Set
   End Property

   Public Property ReadBuffer() As Byte()
      Get
         Return bufferValue
      End Get
      Set(ByVal value() As Byte)
         bufferValue = value
      End Set
   End Property


   Public Property Request() As HttpWebRequest
      Get
         Return requestValue
      End Get
      Set(ByVal value As HttpWebRequest)
         requestValue = value
      End Set
   End Property


   Public Property Type() As Integer
      Get
         Return typeValue
      End Get
      Set(ByVal value As Integer)
         typeValue = value
      End Set
   End Property


   Public Property Response() As HttpWebResponse
      Get
         Return responseValue
      End Get
      Set(ByVal value As HttpWebResponse)
         responseValue = value
      End Set
   End Property


   Public Property ResponseStream() As Stream
      Get
         Return responseStreamValue
      End Get
      Set(ByVal value As Stream)
         responseStreamValue = value
      End Set
   End Property

   Public Property DataDecoder() As Decoder
      Get
         Return decoderValue
      End Get
      Set(ByVal value As Decoder)
         decoderValue = value
      End Set
   End Property

   Public Sub New()
      ' Starting empty rather than Nothing lets callers append text without a null check.
      Me.requestDataValue = New StringBuilder("")
   End Sub

End Class
