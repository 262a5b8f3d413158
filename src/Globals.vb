Imports System.Reflection
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.WindowsMobile.PocketOutlook


Module Globals
    ''' <summary>
    ''' Mode selector for checkChanlist. Only INIT triggers any work there; CHECK, UPDATE and any
    ''' other value fall through to the -1 result.
    ''' </summary>
    Public Enum chanlist
        INIT = 0
        CHECK
        UPDATE
    End Enum

    ''' <summary>
    ''' Positions of the fields in each channel's String array, which is produced by splitting one
    ''' "|"-delimited server line. ID at 0 is what the favorites and index lookups compare, and TYPE
    ''' at 8 is the field initAllChannels filters on.
    ''' </summary>
    Public Enum chanField
        ID = 0
        NAME = 1
        URL = 2
        CATEGORY = 3
        COUNTRY = 4
        LANGUAGE = 5
        WEBSITE = 6
        COMMENT = 7
        TYPE = 8
        TAG1 = 9
        TAG2 = 10
        TAG3 = 11
        TAG4 = 12
        STATUS = 13
    End Enum

    ''' <summary>
    ''' These values are passed as the Integer type argument to serverRequest and aServerRequest,
    ''' and are carried in RequestState.Type for the async callback. The numbering has gaps, so each
    ''' request is identified by its value and not by its position.
    ''' </summary>
    Public Enum reqType
        LOGIN = 0
        ADDFAV = 1
        REMFAV = 2
        LOGOUT = 4
        CHANSTART = 5
        CHANVIEW = 6
        REGISTER = 9
        CHECKNORRARIAP = 10
        PASSWORDRECOVERY = 11
        PLAYFAV = 12
        SPREAD = 13
        CHANSTOP = 15
        SENDCOMMENT = 16
        DLFAVS = 18
        GETCHANNELS = 19
        CHANGEDATA = 20
    End Enum

    Public Enum buttonsImage
        VOLUP = 0
        VOLDOWN = 1
        LEFT = 2
        RIGHT = 3
        INFO = 4
        FULLSCREEN = 5
        ALLCHAN = 6
        CHANSTOP = 7
        CHANPLAY = 8
        THENORRARIA = 9
        TVLIST = 10
        FILTEROFF = 11
        FILTERON = 12
        ADDFAV = 13
        REMOVEFAV = 14
        BACK = 15
        SEARCH = 16
        NEWS = 17
        COMMENT = 18
        HELP = 19
        SHARE = 21
        MYFAVS = 22
        PROFILE = 23
    End Enum

    ''' <summary>
    ''' Kinds of on-screen messages passed as the first argument to Norraria.setOSD. The favorites
    ''' routines in this module use only OSDmessage.
    ''' </summary>
    Public Enum OSDtype
        OSDvolume = 0
        OSDlist = 1
        OSDexpired = 2
        OSDerror = 3
        OSDmessage = 4
    End Enum

    ''' <summary>
    ''' Stored as an Integer in m_nConnState. checkNetworkState assigns only OFFLINE, ONLINE and
    ''' SERVERDOWN. serverRequest and aServerRequest send anything only when the state is ONLINE.
    ''' </summary>
    Public Enum connStates
        OFFLINE = 0
        PHONE
        ONLINE
        SERVERDOWN
    End Enum

#Region "Vars"
    Public Const SHFS_SHOWSIPBUTTON As UInteger = 4UI
    Public Const SHFS_HIDESIPBUTTON As UInteger = 8UI
    ''' <summary>
    ''' This is the highest array index, not the field count: arrays declared with this bound have
    ''' 14 slots, 0 to 13, which matches chanField.STATUS = 13.
    ''' </summary>
    Public Const CHANLIST_FIELDS As Integer = 13
    ''' <summary>
    ''' getVersion splits this on "." and the update check compares the first two parts numerically.
    ''' For example, "0.19" becomes {"0", "19"}.
    ''' </summary>
    Public m_strVersion As String = "0.19"
    ''' <summary>
    ''' HTML page text with its own inline styling, meant to be shown when no data connection is
    ''' available.
    ''' </summary>
    Public Const m_strNoConnection As String = "<html xmlns='http://www.w3.org/1999/xhtml'><head><meta http-equiv='Content-Type' content='text/html; charset=utf-8' /><title>theNorraria</title><style type='text/css'>body {background-color:#FFFFFF;color:#333333;font-family: Tahoma}</style></head><body><table width=100% height=100% border=2 bordercolor=#EDA514 bgcolor=white cellpadding=0 cellspacing=0><tr><td><b>Error Connecting</b><br><small>No connection available</small><p>We could not reach the Internet. Please check that you have a data connection available (3G, HDSPA...) or WiFi turned on.</p></td></tr></table></body></html>"
    ''' <summary>
    ''' Ends in "?" so that both request builders can append a query string starting with "ac="
    ''' directly.
    ''' </summary>
    Public Const m_strServerDoURL As String = "http://tell.mobiletv.example/do.php?"
    ''' <summary>
    ''' checkNetworkState probes this address and counts the service as online only when the body
    ''' contains m_strRemoteServerExpectedText.
    ''' </summary>
    Private Const m_strServerCheckURL As String = "http://tell.mobiletv.example/check.php"
    Public Const m_strServerNewsURL As String = "http://www.mobiletv.example/mobile-news"
    Public Const m_strServerHelpURL As String = "http://www.mobiletv.example/mobile-help"
    Public Const m_strServerBetaAreaURL As String = "http://www.mobiletv.example/eng/remoteapps/beta-area"
    Public Const m_strServerContactURL As String = "http://www.mobiletv.example/mobile-contact/"
    Public Const m_strServerTermsURL As String = "http://tell.mobiletv.example/do.php?ac=legal"
    Public Const m_strTheNorrariaNewVersionExeURL As String = "http://get.mobiletv.example/currentversion/wince/update/theNorrariap.exe"
    ''' <summary>
    ''' Fallback geolocation query, used only when the first service yields nothing. It is parsed
    ''' for both a two-letter country and a six-character time zone.
    ''' </summary>
    Private Const m_strGeoLocURL As String = "http://gd.geobytes.com/gd?after=-1&variables=GeobytesInternet,GeobytesTimezone"
    ''' <summary>
    ''' First geolocation service tried by getLocalization. Its whole response body is taken as the
    ''' country value without parsing.
    ''' </summary>
    Private Const m_strGeoLocURLIP As String = "http://api.hostip.info/country.php"
    ''' <summary>
    ''' Second probe target, used to tell "our server is down" apart from "no internet at all".
    ''' </summary>
    Private Const m_strInternetReachableURL As String = "http://m.google.com"
    Public m_strLastChanID As String
    Public m_strMail As String
    ''' <summary>
    ''' Local version parts, set by checkVersion before the async check is sent, because
    ''' ServerResponse reads them when the reply arrives.
    ''' </summary>
    Private m_strVer As String()
    ''' <summary>
    ''' Version parts from the server reply, assigned inside ServerResponse on the callback thread.
    ''' </summary>
    Private m_strNewVer As String()
    ''' <summary>
    ''' Holds only channels whose TYPE field is "W", each one a String array indexed by chanField.
    ''' VB Collection indices start at 1.
    ''' </summary>
    Public m_aAllChannels As New Collection       'All channels
    ''' <summary>
    ''' Replaced by a shallow copy in initAllChannels, so removing items here leaves m_aAllChannels
    ''' intact. The channel arrays themselves are shared between both collections.
    ''' </summary>
    Public m_aChannels As New Collection          'Working collection (can be filtered)
    ''' <summary>
    ''' Items are the same array instances taken from m_aAllChannels, added by addToFavorites or by
    ''' the DLFAVS reply handling.
    ''' </summary>
    Public m_aFavList As New Collection      'Channel Favorites
    Public m_aChannelSearch As New Collection       'Channel Searched
    Public m_aFilteredChannels As New Collection
    Public m_aCategories As New Collection
    Public m_aLanguages As New Collection    'language list
    Public m_aCountries As New Collection
    ''' <summary>
    ''' Directory of the running assembly's first module. The update and temporary download paths
    ''' below are built from it.
    ''' </summary>
    Public m_strAppDir As String = Path.GetDirectoryName([Assembly].GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
    Public m_strAttachFile As String = m_strAppDir & "\theNorraria.exe"
    ''' <summary>
    ''' Destination of a downloaded new version. dlfile writes the temp file first and then moves it
    ''' here.
    ''' </summary>
    Public m_strTheNorrariaUpdateFile As String = m_strAppDir & "\theNorrariap.upd"
    Public m_strTheNorrariaTempFile As String = m_strAppDir & "\theNorrariap.tmp"
    Public m_strRegSoftware As String = "Software\theNorraria"
    ''' <summary>
    ''' Holds a connStates value. It starts at 0 (OFFLINE), so no request is sent until
    ''' checkNetworkState has run.
    ''' </summary>
    Public m_nConnState As Integer = 0
    Public m_bNetworkChecked As Boolean = False
    Public m_strIPCountry As String
    Public m_strTimeZone As String
    ''' <summary>
    ''' Default 75. initFromRegistry resets the value to 75 when the registry read gives a negative
    ''' number, including the -1 that getRegistryValue returns on failure.
    ''' </summary>
    Public m_nLastVolume As Integer = 75
    Public m_bDummyBar As Boolean = False
    Public m_strUser As String = ""
    Public m_strPass As String = ""
    ''' <summary>
    ''' Set when no usable stored channel ID exists. In that case UpdateRegistry mode 3 writes "0"
    ''' as the last channel instead of m_strLastChanID.
    ''' </summary>
    Public m_bRandomStart As Boolean = False
    Public m_nTvListCurrPage As Integer = 1
    Public m_nTvListChanIndex As Integer = 1
    ''' <summary>
    ''' One of "ALL", "FAV", "FILT" or "SEARCH", which setMiniIcon maps to an icon. Any other value
    ''' shows the "ALL" icon.
    ''' </summary>
    Public m_strLastCategoryIndicator As String = "ALL"
    Public m_strLastCatLabel As String = "All Categories"
    Public m_strLastCouLabel As String = "All Countries"
    Public m_strLastLanLabel As String = "All Languages"
    Public m_bAppStarted As Boolean = False
    Public m_bAllowOSDMessage As Boolean = True
    ''' <summary>
    ''' Session ID, taken from the third field of a successful LOGIN reply and sent as the sid
    ''' parameter. Before login it is Nothing, which string concatenation treats as empty, giving
    ''' "&amp;sid=&amp;tst=...".
    ''' </summary>
    Public m_strSid As String = Nothing
    ''' <summary>
    ''' Server clock minus device clock in seconds, computed at login. It is added to localEpoch for
    ''' every tst parameter: for example, if the server reports 1700 while the device reads 1650,
    ''' the offset is 50.
    ''' </summary>
    Public m_lSDTimeOffset As Long = 0
    ''' <summary>
    ''' Last error text, overwritten by failing request paths. For LOGIN and LOGOUT the -1 code is
    ''' also used for network failures, so this text is what tells the cases apart.
    ''' </summary>
    Public m_strResponseError As String = Nothing
    Public m_bVersionChecked As Boolean = False
    Public m_bJustUpdated As Boolean = False
    ''' <summary>
    ''' Read from the registry only when the stored NeedUpdate value starts with "2".
    ''' </summary>
    Public m_strUpdateToVersion As String = Nothing
    Public m_bHasKeyboard As Boolean
    Public m_strCryptPass As String = "YOUR_CRYPT_PASS"
    Public m_colorNorrariaColor As Color = Color.FromArgb(&HED, &HA5, &H14)
    ''' <summary>
    ''' Taken from the optional third field of a password recovery reply, whether or not that reply
    ''' is OK.
    ''' </summary>
    Public m_strHint As String
#End Region

#Region "Common procedures"

    ' Copy a collection
    Function copyCol(ByVal source As Collection) As Collection
        ' copyCol returns a shallow copy: a new Collection with the same item references in the
        ' same order. Keys are not carried over, and an empty source gives an empty collection.
        copyCol = New Collection
        copyCol.Clear()

        If source.Count > 0 Then
            Dim i As Integer
            For i = 1 To source.Count
                copyCol.Add(source.Item(i))
            Next i
        End If
    End Function

    'Copy a channel
    Function copyChan(ByVal source() As String) As String()
        ' The bound of 13 gives 14 slots. Elements are copied one by one into the array already
        ' assigned as the return value, so a shorter source leaves the trailing slots Nothing, and
        ' a source longer than 14 throws IndexOutOfRangeException.
        Dim chanCopy As String() = New String(CHANLIST_FIELDS) {}
        copyChan = chanCopy
        If source.Length > 0 Then
            For i = 0 To source.Length - 1
                chanCopy(i) = source(i)
            Next
        End If
    End Function

    ''' <summary>
    ''' Loads the saved state from HKLM under m_strRegSoftware. Any exception ends the remaining
    ''' steps silently, and fields not yet assigned keep their defaults. A failed read returns -1
    ''' rather than throwing, so a missing key produces -1 values that the checks below then
    ''' normalise.
    ''' </summary>
    Public Sub initFromRegistry()
        Try
            m_strLastChanID = getRegistryValue(m_strRegSoftware, "LastChanID")
            m_nLastVolume = getRegistryValue(m_strRegSoftware, "LastVolume")
            m_strUser = getRegistryValue(m_strRegSoftware, "User")
            m_strPass = getRegistryValue(m_strRegSoftware, "Pass")
            Dim updateTo As String = getRegistryValue(m_strRegSoftware, "NeedUpdate")
            ' A stored value starting with "2" marks that an update has been applied. The flag is
            ' written back as 0, so m_bJustUpdated is raised only on the first start after that.
            If Not updateTo Is Nothing AndAlso updateTo.StartsWith("2") Then
                m_bJustUpdated = True
                m_strUpdateToVersion = getRegistryValue(m_strRegSoftware, "Version")
                setRegistryValue("NeedUpdate", 0)
            End If
            If m_nLastVolume < 0 Then
                m_nLastVolume = 75
            End If
            ' The string is compared numerically through VB conversion, so both "0" and the -1
            ' failure value lead to a random start with ID 0. A non-numeric string throws and is
            ' absorbed by the outer Try.
            If m_strLastChanID <= 0 Then
                m_strLastChanID = 0
                m_bRandomStart = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Inits the channel list from the server response
    Private Sub initAllChannels(ByVal list As String)
        Dim r As System.IO.StringReader
        Dim line As String
        ' Each Split replaces this array, so its declared size does not limit the field count, and
        ' every stored channel is its own array.
        Dim elements(CHANLIST_FIELDS) As String


        If Not Norraria.allChanListParsed Then
            m_aAllChannels.Clear()
            r = New StringReader(list)
            line = ""

            While r.Peek() >= 0
                line = r.ReadLine()
                elements = line.Split(CChar("|"))
                'Ninth field is the channel type. Only "W" type channels get into the list
                If elements(chanField.TYPE) = "W" Then

                    m_aAllChannels.Add(elements)

                End If
            End While

            ' Set only after the whole list has been read, so m_aChannels never holds a partly
            ' filled list.
            m_aChannels = copyCol(m_aAllChannels)

            r.Close()
            Norraria.allChanListParsed = True
        End If
        Return

    End Sub


    ''' <summary>
    ''' Only INIT does work. It returns serverRequest's GETCHANNELS code: 0 when the list was
    ''' parsed, 1 for a reply not starting with OK, and -1 when offline or on any exception. Every
    ''' other mode returns -1.
    ''' </summary>
    Public Function checkChanlist(ByVal mode As Integer) As Integer
        Select Case mode
            Case chanlist.INIT
                Return serverRequest(reqType.GETCHANNELS, vbNullString)

            Case chanlist.CHECK

            Case chanlist.UPDATE

            Case Else

        End Select
        Return -1
    End Function


    ''' <summary>
    ''' Linear scan comparing the ID field as a string. It returns the 1-based position of the first
    ''' match, so for duplicate IDs the earliest one wins, and 0 when nothing matches or the list is
    ''' empty.
    ''' </summary>
    Public Function GetChannelIndex(ByVal cid As String, ByVal list As Collection) As Integer
        Dim i As Integer
        'The ID value (0) comes from our array!
        For i = 1 To list.Count
            If (GetChannelinfo(i, chanField.ID, list) = cid) Then
                Return i
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' When chan is 0 or past the end, the value is read from the freshly declared empty array, so
    ''' the result is Nothing instead of an exception. Negative chan values are not covered by this
    ''' test, and data must lie in 0 to 13.
    ''' </summary>
    Public Function GetChannelinfo(ByVal chan As Integer, ByVal data As Integer, ByVal list As Collection) As Object
        Dim arraystring(CHANLIST_FIELDS) As String

        If Not (chan = 0 Or chan > list.Count) Then
            arraystring = list.Item(chan)
        End If


        GetChannelinfo = arraystring(data)
    End Function

    ''' <summary>
    ''' Linear scan of m_aFavList by ID. It returns False for an empty list or when no entry
    ''' matches.
    ''' </summary>
    Function isFavorite(ByVal id As String) As Boolean
        Dim i As Integer
        Dim cid As String
        cid = ""
        If m_aFavList.Count > 0 Then
            For i = 1 To m_aFavList.Count
                cid = GetChannelinfo(i, chanField.ID, m_aFavList)
                If cid = id Then Return True
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Appends the first m_aAllChannels entry with this ID to m_aFavList by reference and starts an
    ''' async ADDFAV request. isFavorite is not consulted, so a repeated ID is appended again.
    ''' Response 0 shows an on-screen message; 1, 2 and other values show nothing.
    ''' </summary>
    Sub addToFavorites(ByVal id As String, ByVal response As Integer)
        Dim i As Integer

        For i = 1 To m_aAllChannels.Count
            If id = GetChannelinfo(i, chanField.ID, m_aAllChannels) Then
                m_aFavList.Add(m_aAllChannels(i))
                aServerRequest(reqType.ADDFAV, id)
                Exit For
            End If
        Next
        Select Case response
            Case 0 ' OSD Window
                ' When no channel matched, i ends at Count + 1, GetChannelinfo returns Nothing for
                ' the name, and the message reads only " added to Favorites".
                Norraria.setOSD(OSDtype.OSDmessage, GetChannelinfo(i, chanField.NAME, m_aAllChannels) & " added to Favorites")
            Case 1

            Case 2

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Removes by the channel's position in m_aFavList, notifies the server asynchronously, then
    ''' looks up the position in m_aAllChannels to get the name, because the two lists are ordered
    ''' differently. Response 0 uses the on-screen message, 1 a MessageBox, and 2 stays silent.
    ''' </summary>
    Sub removeFromFavorites(ByVal id As String, ByVal response As Integer)
        If isFavorite(id) Then
            Dim chan As Integer = GetChannelIndex(id, m_aFavList)
            m_aFavList.Remove(chan)
            aServerRequest(reqType.REMFAV, id)
            ' Instead of chan we need the index on the whole list to show the channel name
            chan = GetChannelIndex(id, m_aAllChannels)
            Select Case response
                Case 0 ' OSD Window
                    Norraria.setOSD(OSDtype.OSDmessage, GetChannelinfo(chan, chanField.NAME, m_aAllChannels) & " removed from Favorites")
                Case 1
                    System.Windows.Forms.MessageBox.Show(GetChannelinfo(chan, chanField.NAME, m_aAllChannels) & " removed from Favorites")
                Case 2

                Case Else

            End Select


        Else
            ' Not a Favorite
            Select Case response
                Case 0 ' OSD Window
                    Norraria.setOSD(OSDtype.OSDmessage, "Channel Was No Favorite")
                Case 1
                    System.Windows.Forms.MessageBox.Show("Channel Was No Favorite")
                Case 2

                Case Else

            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Accepts a date that can be built from the three strings, is on or after 1 January 1900, and
    ''' is strictly before now. Non-numeric parts or impossible dates such as 30 February throw and
    ''' give False; 31 December 1899 gives CompareTo = -1 and is rejected.
    ''' </summary>
    Public Function validDOB(ByVal year As String, ByVal month As String, ByVal day As String) As Boolean
        Try
            Dim iYear As Integer = Convert.ToInt32(year)
            Dim iMonth As Integer = Convert.ToInt32(month)
            Dim iDay As Integer = Convert.ToInt32(day)
            Dim dtDOB As New DateTime(iYear, iMonth, iDay)
            Dim dtOldestBD As New DateTime(1900, 1, 1)

            If Not dtDOB.CompareTo(dtOldestBD).Equals(-1) And dtDOB.CompareTo(DateTime.Now()) < 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False

        End Try

    End Function

    Public Function validEmail(ByVal strCheck As String) As Boolean

        Dim i As Integer
        Dim strDomain As String
        Dim blnValid As Boolean

        ' Disallow double quote
        blnValid = InStr(1, strCheck, """") <= 0
        If Not blnValid Then Return blnValid
        ' Disallow .. (dot dot)
        blnValid = InStr(1, strCheck, "..") <= 0
        If Not blnValid Then Return False

        ' Look for any invalid character in the string
        If Len(strCheck) > Len("¡¿ºª·!#$%^&*()=+{}[]|\;:'/?>,< ") Then
            For i = 1 To Len("¡¿ºª·!#$%^&*()=+{}[]|\;:'/?>,< ")
                If InStr(strCheck, Mid("¡¿ºª·!#$%^&*()=+{}[]|\;:'/?>,< ", i, 1)) > 0 Then
                    Return False
                End If
            Next
        Else
            For i = 1 To Len(strCheck)
                If InStr("¡¿ºª·!#$%^&*()=+{}[]|\;:'/?>,< ", Mid(strCheck, i, 1)) > 0 Then
                    Return False
                End If
            Next
        End If

        ' The "@" must be at position 2 or later, so an address starting with "@" or lacking one
        ' is rejected before the local-part length test.
        If InStr(1, strCheck, "@") > 1 Then
            blnValid = Len(Left(strCheck, InStr(1, strCheck, "@") - 1)) > 0
        Else
            Return False
        End If
        If Not blnValid Then Return False

        'Chop off the first account name
        strCheck = Right(strCheck, Len(strCheck) - InStr(1, strCheck, "@"))

        ' Check for any additional @ symbols
        blnValid = InStr(1, strCheck, "@") <= 0
        If Not blnValid Then Return False

        ' Check for valid domain subname start with DOMAIN.
        strDomain = Right(strCheck, Len(strCheck) - InStr(1, strCheck, "."))

        'Let info@blog.xxx be valid because in BR there's "blog.br"
        blnValid = Len(strDomain) > 0 And InStr(1, strCheck, ".") < Len(strCheck)
        If Not blnValid Then Return blnValid

        'Now lets just chop off the ending, be it .com or .net or .xx or .xxx
        Try
            ' Keeps the text before the first "." of the domain. For "mail.site.org", strDomain is
            ' "site.org", and the length 13 - 8 - 1 = 4 gives "mail".
            strCheck = Left(strCheck, Len(strCheck) - Len(strDomain) - 1)

            'if the RIGHT of strCheck contains a period, we keep whacking away
            Do While InStr(1, strCheck, ".") > 1
                If Len(strCheck) >= InStr(1, strCheck, ".") Then
                    strCheck = Left(strCheck, Len(strCheck) - (InStr(1, strCheck, ".") - 1))
                Else
                    Return False
                End If
            Loop

            'if everything has been cut away...false!
            If (strCheck = "." Or Len(strCheck) = 0) Then
                Return False
            End If
        Catch
            Return False
        End Try

        Return blnValid
    End Function

    ''' <summary>
    ''' Maps the category indicator to an image list index: ALL to 0, FILT to 1, FAV to 2, SEARCH to
    ''' 3, and anything else to 0. BringToFront keeps the icon above controls that may overlap it.
    ''' </summary>
    Public Sub setMiniIcon()
        Select Case (m_strLastCategoryIndicator)
            Case "ALL"
                Norraria.pbMiniIcon.Image = Norraria.ilIconsRect.Images(0)
            Case "FAV"
                Norraria.pbMiniIcon.Image = Norraria.ilIconsRect.Images(2)
            Case "FILT"
                Norraria.pbMiniIcon.Image = Norraria.ilIconsRect.Images(1)
            Case "SEARCH"
                Norraria.pbMiniIcon.Image = Norraria.ilIconsRect.Images(3)
            Case Else
                Norraria.pbMiniIcon.Image = Norraria.ilIconsRect.Images(0)
        End Select
        Norraria.pbMiniIcon.BringToFront()
    End Sub


    ''' <summary>
    ''' Returns 0 when the form is wider than tall, 1 when square, and 2 when taller; a 320 by 240
    ''' form gives 0. The codes come from the form's current size, not from any device orientation
    ''' setting.
    ''' </summary>
    Public Function checkOrientation(ByVal form As System.Windows.Forms.Form) As Integer
        Dim height As Integer = form.Height
        Dim width As Integer = form.Width
        If width > height Then
            Return 0
        ElseIf width = height Then
            Return 1
        Else
            Return 2
        End If

    End Function


    'Checks the local version against the server.
    Public Sub checkVersion()
        ' The local parts must be stored before the async request starts, because the reply is
        ' compared against m_strVer on the callback thread.
        m_strVer = getVersion()
        aServerRequest(reqType.CHECKNORRARIAP, vbNullString)
    End Sub

    'Gets the current theNorraria version
    Private Function getVersion() As String()
        getVersion = m_strVersion.Split(CChar("."))
    End Function

    'Checks if we have an available network connection and/or internet connectivity.
    Public Sub checkNetworkState(ByVal connectionsCount As Integer)
        Dim hasInternet As Boolean = False
        Dim hasNetwork As Boolean = False
        If (connectionsCount > 0) Then
            hasInternet = IsUrlReachable(New Uri(m_strServerCheckURL), m_strRemoteServerExpectedText)
            If hasInternet Then
                hasNetwork = True
            Else
                ' IIf evaluates both branches, but hasInternet is already False here, so the
                ' result is simply the second probe.
                hasNetwork = IIf(hasInternet, True, IsUrlReachable(New Uri(m_strInternetReachableURL), m_strInternetReachableExpectedText))
            End If
        Else
            hasNetwork = False
            hasInternet = False
        End If
        If hasInternet Then
            m_nConnState = connStates.ONLINE
        ElseIf hasNetwork Then
            m_nConnState = connStates.SERVERDOWN
        Else
            m_nConnState = connStates.OFFLINE
        End If
        m_bNetworkChecked = True
    End Sub

    ''' <summary>
    ''' Number of attempts IsUrlReachable makes. The two-argument checkNetworkState overload changes
    ''' it temporarily.
    ''' </summary>
    Private m_nMaxConnectTryCount As Integer = 2
    Const m_strRemoteServerExpectedText As String = "Server is online"
    Const m_strInternetReachableExpectedText As String = "Google"
    Const m_nSleepTimeBetweenConnectTries As Integer = 100


    ''' <summary>
    ''' Makes up to m_nMaxConnectTryCount blocking GETs. An attempt succeeds when expectedText is
    ''' empty or occurs in the body; SystemExceptions count as failed attempts. After each failure,
    ''' including the last, it sleeps 100 ms, so two failures add at least 200 ms. A count of 0 or
    ''' less makes no request and returns False.
    ''' </summary>
    Public Function IsUrlReachable(ByVal url As Uri, ByVal expectedText As String) As Boolean
        Dim connectionSuccess As Boolean = False
        Dim requestCount As Integer
        Dim request As HttpWebRequest = Nothing
        Dim response As HttpWebResponse = Nothing
        Dim responseStream As Stream = Nothing
        Dim sReader As StreamReader = Nothing
        Dim content As String
        For requestCount = 0 To (m_nMaxConnectTryCount - 1) Step 1
            If Not connectionSuccess And Not (requestCount = m_nMaxConnectTryCount) Then
                Try
                    request = CType(WebRequest.Create(url), HttpWebRequest)
                    request.Method = "GET"
                    response = CType(request.GetResponse(), HttpWebResponse)
                    responseStream = response.GetResponseStream()
                    sReader = New StreamReader(responseStream)
                    content = sReader.ReadToEnd()
                    connectionSuccess = ((expectedText = vbNullString) Or (content.IndexOf(expectedText) >= 0))
                Catch ex As SystemException
                Finally
                    If Not sReader Is Nothing Then
                        sReader.Close()
                    End If
                    If Not responseStream Is Nothing Then
                        responseStream.Close()
                    End If
                    If Not response Is Nothing Then
                        response.Close()
                    End If
                End Try
            End If
            If Not connectionSuccess Then
                Threading.Thread.Sleep(m_nSleepTimeBetweenConnectTries)
            End If
        Next
        Return connectionSuccess
    End Function

    'Check network with retries
    Public Sub checkNetworkState(ByVal connectionsCount As Integer, ByVal retries As Integer)
        Dim oldValue As Integer
        oldValue = m_nMaxConnectTryCount
        m_nMaxConnectTryCount = retries
        checkNetworkState(connectionsCount)
        m_nMaxConnectTryCount = oldValue
    End Sub

    'Gets the current ip country and timezone
    Public Sub getLocalization()
        Dim request As HttpWebRequest = Nothing
        Dim response As WebResponse = Nothing
        Dim reader As StreamReader = Nothing
        Dim data As String = Nothing
        Dim index As Integer

        m_strIPCountry = ""
        m_strTimeZone = ""
        Try

            ' Create a request for the URL.
            request = CType(WebRequest.Create(New Uri(m_strGeoLocURLIP)), HttpWebRequest)
            request.Timeout = 10000

            response = request.GetResponse()

            ' Open the stream using a StreamReader for easy access.
            reader = New StreamReader(response.GetResponseStream())

            ' Read the content.
            m_strIPCountry = reader.ReadToEnd()

        Catch ex As Exception
        Finally
            ' Clean up the streams.
            If Not (reader Is Nothing) Then
                reader.Close()
            End If
            If Not (response Is Nothing) Then
                response.Close()
            End If
        End Try

        If m_strIPCountry = "" Then
            Try

                ' Create a request for the URL.
                request = CType(WebRequest.Create(New Uri(m_strGeoLocURL)), HttpWebRequest)
                request.Timeout = 10000

                response = request.GetResponse()

                ' Open the stream using a StreamReader for easy access.
                reader = New StreamReader(response.GetResponseStream())

                ' Read the content.
                data = reader.ReadToEnd()

                ' Expects a layout such as Internet="XX": "Internet" is 8 characters, one
                ' separator follows, then a quote at +9, two code characters at +10 and +11, and a
                ' closing quote at +12.
                index = data.IndexOf("Internet")
                If (data.Substring(index + 9, 1) = """" And data.Substring(index + 12, 1) = """") Then
                    m_strIPCountry = data.Substring(index + 10, 2)
                End If

                ' Same layout with a six-character value between quotes at +9 and +16, e.g.
                ' Timezone="+01:00". The length test keeps the read at +16 inside the string.
                index = data.IndexOf("Timezone")
                If (data.Length > ((index + 16) + 1)) Then
                    If (data.Substring(index + 9, 1) = """" And data.Substring(index + 16, 1) = """") Then
                        m_strTimeZone = data.Substring(index + 10, 6)
                    End If
                End If

            Catch ex As Exception
            Finally
                ' Clean up the streams.
                If Not (reader Is Nothing) Then
                    reader.Close()
                End If
                If Not (response Is Nothing) Then
                    response.Close()
                End If
            End Try
        End If
    End Sub

    'Server function calls
    Public Function serverRequest(ByVal type As Integer, ByVal param As String) As Integer
        Dim srvReq As String = vbNullString
        Dim meStr As String = vbNullString
        ' The addition is done as Long arithmetic and then converted to String: a device epoch of
        ' 1000 with an offset of 10 gives "1010".
        Dim currTime As String = localEpoch() + m_lSDTimeOffset
        Dim sdParams As String = "&sid=" + m_strSid + "&tst=" + currTime
        Select Case type
            Case reqType.LOGIN
                ' LOGIN and REGISTER carry no sid, because no session exists yet. LOGIN also
                ' reports the platform, the geolocation values from getLocalization, and the OS
                ' and runtime versions joined by "|". param is inserted verbatim after "ac=lin&".
                meStr = "&pl=" + [Environment].OSVersion.Platform.ToString() + "&gc=" + m_strIPCountry + "&gtz=" + m_strTimeZone + "&i=" + [Environment].OSVersion.Version.ToString + "|" + [Environment].Version.ToString
                srvReq = "ac=lin&" + param + "&tst=" + currTime + meStr

            Case reqType.REGISTER
                srvReq = "ac=reg&" + param + "&tst=" + currTime

            Case reqType.LOGOUT
                srvReq = "ac=lout" + sdParams

            Case reqType.DLFAVS
                srvReq = "ac=lfav&i=0" + sdParams

            Case reqType.PASSWORDRECOVERY
                ' Sends only the address in param, with no session or timestamp.
                srvReq = "ac=sp&c=pr&e=" + param

            Case reqType.SENDCOMMENT
                ' param is appended straight after the action name, so the caller must supply it
                ' already starting with "&". The same holds for CHANGEDATA.
                srvReq = "ac=ppos" + param + sdParams

            Case reqType.GETCHANNELS
                srvReq = "ac=cg" + sdParams

            Case reqType.CHANGEDATA
                srvReq = "ac=cd" + param + sdParams

        End Select

        ' Make the request 
        ' check session
        If (m_nConnState = connStates.ONLINE) Then
            Dim request As HttpWebRequest = Nothing
            Dim response As HttpWebResponse = Nothing
            Dim reader As StreamReader = Nothing
            Dim content As String = Nothing
            Try
                request = CType(WebRequest.Create(New Uri(m_strServerDoURL + srvReq)), HttpWebRequest)
                request.Timeout = 30000
                request.Method = "GET"

                response = CType(request.GetResponse(), HttpWebResponse)
                reader = New StreamReader(response.GetResponseStream())
                content = reader.ReadToEnd()

                ' Read the content. 
                Select Case type
                    Case reqType.REGISTER
                        ' REGISTER codes: 0 for OK, 1 for a taken username, 2 for a known mail
                        ' address (with the error text replaced), and 3 for any other message. A
                        ' non-OK reply without "|" throws on login(1) and yields -1.
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct "OK" //Fields login(0) = SetResult, login(1) = SID
                            Return 0

                        Else
                            ' SentResult = "NO" & ExtraInfo = The message to be shown
                            ' All "|" in the variable "message" are replaced by the "." char. This is to avoid corruption of the string    
                            m_strResponseError = login(1)
                            Select Case login(1)
                                Case "Username already exists."
                                    Return 1
                                Case "Mail is already in database."
                                    m_strResponseError = "This e-mail is already in our database"
                                    Return 2
                                Case Else
                                    Return 3
                            End Select
                        End If
                    Case reqType.LOGIN
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct OK|theTimeorLOOSE|SID|collaborator_name|CountryCode
                            ' Adjust the offset of the system time of the device
                            m_lSDTimeOffset = CLng(login(1) - localEpoch())
                            m_strSid = login(2)
                            m_strUser = login(3)
                            m_strMail = login(4)
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = login(1)
                            ' Login failures map known messages to 1 and 2 and anything else to
                            ' -1, the same code used for network errors.
                            Select Case login(1)
                                Case "Username or password do not match. Please re-type them again."
                                    Return 1
                                Case "Username does not seem to be valid."
                                    Return 2
                                Case Else
                                    Return -1
                            End Select

                        End If
                        Exit Select
                    Case reqType.LOGOUT
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct "OK"
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = login(1)
                            Select Case login(1)
                                Case "Missing Parameters."
                                    Return 1
                                Case "SessionID does not exist or already logged out"
                                    Return 2
                                Case Else
                                    Return -1
                            End Select

                        End If
                        Exit Select
                    Case reqType.PASSWORDRECOVERY
                        ' The hint in the third field is optional on both paths; the empty Catch
                        ' only covers its absence. The codes are 0 for OK, 1 for an unknown mail
                        ' address, 2 for a send error, and 3 otherwise.
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct "OK"
                            Try

                                m_strHint = login(2)

                            Catch ex As Exception
                            End Try
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = login(1)
                            Try

                                m_strHint = login(2)

                            Catch ex As Exception
                            End Try
                            Select Case login(1)
                                Case "Mail Does Not Exist"
                                    Return 1
                                Case "Error Sending Mail"
                                    Return 2
                                Case Else
                                    Return 3
                            End Select

                        End If
                        Exit Select
                    Case reqType.SENDCOMMENT
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct "OK"
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = login(1)
                            Select Case login(1)
                                Case "Comment couldn't be entered"
                                    Return 1
                                Case Else
                                    Return 2
                            End Select

                        End If
                        Exit Select
                    Case reqType.DLFAVS
                        ' The favorites list is cleared and rebuilt from the fields after the
                        ' count, which is itself ignored. IDs not found in m_aAllChannels are
                        ' skipped, so the channel list must already be loaded, or every favorite
                        ' is dropped.
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct OK|NUMBER OF FAVORITES|fav1|fav2|fav3|fav4|fav5|...

                            ' Empty the array
                            m_aFavList.Clear()
                            ' Go through the list adding every fav to the collection
                            Dim i, j As Integer
                            For i = 2 To login.Length - 1
                                j = GetChannelIndex(login(i), m_aAllChannels)
                                If j <> 0 Then
                                    m_aFavList.Add(m_aAllChannels(j))
                                End If
                            Next
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            Return -1
                        End If
                        Exit Select
                    Case reqType.GETCHANNELS
                        ' "OK" must appear within the first five characters, and the first four
                        ' characters are dropped before parsing. A reply shorter than five
                        ' characters throws, which gives -1.
                        If content.Substring(0, 5).IndexOf("OK") >= 0 Then
                            ' Response correct: OK followed by the channel list
                            initAllChannels(content.Substring(4))

                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = "Error getting Channel List"
                            Return 1
                        End If
                        Exit Select

                    ' These actions are normally sent through aServerRequest, so the synchronous
                    ' path simply reports success without reading the reply.
                    Case reqType.ADDFAV
                        Return 0
                    Case reqType.REMFAV
                        Return 0
                    Case reqType.CHANSTART
                        Return 0
                    Case reqType.CHANVIEW
                        Return 0
                    Case reqType.CHECKNORRARIAP
                        Return 0
                    Case reqType.PLAYFAV
                        Return 0
                    Case reqType.CHANSTOP
                        Return 0
                    Case reqType.SPREAD
                        Dim login As String() = content.Split(CChar("|"))
                        'Control response
                        If login(0).EndsWith("OK") Then
                            ' Response correct "OK"

                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = "Error sending recommendation mail."
                            Return 1
                        End If
                    ' Any reply not ending its first field with OK gives 1 with the server's
                    ' message. A non-OK reply without "|" throws and gives -1.
                    Case reqType.CHANGEDATA
                        Dim resp As String() = content.Split(CChar("|"))
                        'Control response
                        If resp(0).EndsWith("OK") Then
                            ' Response correct "OK"
                            Return 0
                        Else
                            ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                            m_strResponseError = resp(1)
                            Return 1
                        End If
                        Exit Select
                End Select

            Catch ex As Exception

                Return -1

            Finally
                ' Clean up the streams.
                If Not (reader Is Nothing) Then
                    reader.Close()
                End If
                If Not (response Is Nothing) Then
                    response.Close()
                End If
            End Try
        Else
            ' No Broadband connection available
            If m_nConnState = connStates.OFFLINE Then
                m_strResponseError = "Insufficient broadband connection available"
                Return -1
            Else
                m_strResponseError = "Server may be down, our engineers are repairing this"
                Return -1
            End If
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Fire-and-forget version. It builds the query, and if ONLINE starts BeginGetResponse with a
    ''' RequestState carrying the request and type, then returns at once. ServerResponse handles the
    ''' reply later on another thread. Setup errors are swallowed, and since no Return is reached
    ''' the result is the default 0.
    ''' </summary>
    Public Function aServerRequest(ByVal type As Integer, ByVal param As String) As Integer
        Dim srvReq As String = vbNullString
        Dim currTime As String = localEpoch() + m_lSDTimeOffset
        Dim sdParams As String = "&sid=" + m_strSid + "&tst=" + currTime
        Select Case type
            Case reqType.LOGOUT
                srvReq = "ac=lout" + sdParams

            Case reqType.ADDFAV
                srvReq = "ac=cfav&i=" + param + sdParams

            Case reqType.REMFAV
                srvReq = "ac=crfav&i=" + param + sdParams

            Case reqType.PLAYFAV
                srvReq = "ac=pf&i=" + param + sdParams

            Case reqType.CHANSTART
                srvReq = "ac=csel&i=" + param + sdParams

            Case reqType.CHANVIEW
                srvReq = "ac=cv&i=" + param + sdParams

            Case reqType.CHANSTOP
                srvReq = "ac=cs&i=" + param + sdParams

            Case reqType.CHECKNORRARIAP
                srvReq = "ac=sys&c=cpv" + sdParams
            Case reqType.SPREAD
                srvReq = "ac=sp&c=" + param + sdParams

        End Select

        ' Make the request 
        ' check session
        If (m_nConnState = connStates.ONLINE) Then
            Dim request As WebRequest = Nothing
            Try
                request = WebRequest.Create(New Uri(m_strServerDoURL + srvReq))
                request.Timeout = 30000
                request.Method = "GET"

                ' Create the state object.
                Dim myRequestState As New RequestState()

                ' Load the request with the state struct
                myRequestState.Request = CType(request, HttpWebRequest)
                ' The type travels with the request so that the callback can choose how to read
                ' the reply without any shared state.
                myRequestState.Type = type
                ' Start the asynchronous request.
                request.BeginGetResponse(New AsyncCallback(AddressOf ServerResponse), myRequestState)

            Catch ex As Exception

                Exit Try

            Finally

            End Try
        Else
            ' No Broadband or WiFi connection available
        End If
    End Function

    ''' <summary>
    ''' Async completion callback. It runs outside the UI thread and writes shared fields such as
    ''' m_strResponseError and m_strNewVer directly. Errors from EndGetResponse or parsing are
    ''' swallowed. For most types the reply is read and then ignored.
    ''' </summary>
    Private Sub ServerResponse(ByVal result As IAsyncResult)
        Dim reader As StreamReader = Nothing
        Dim request As WebRequest

        Dim content As String = Nothing
        Dim myRequestState As RequestState = CType(result.AsyncState, RequestState)
        request = myRequestState.Request
        Dim type As Integer = myRequestState.Type

        Dim response As HttpWebResponse = Nothing
        Try
            ' Assign the response object of WebRequest to a WebResponse variable

            response = CType(request.EndGetResponse(result), HttpWebResponse)


            reader = New StreamReader(response.GetResponseStream())

            content = reader.ReadToEnd()

            ' Read the content of the response FOR USES OTHER THAN INITIAL LIST DOWNLOAD
            Select Case type
                Case reqType.LOGOUT
                    Dim login As String() = content.Split(CChar("|"))
                    'Control response
                    If login(0).EndsWith("OK") Then
                        ' Response correct "OK"
                        Return
                    Else
                        ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                        m_strResponseError = login(1)
                        Select Case login(1)
                            Case "Missing Parameters"

                            Case "SessionID does not exist or already logged out"

                        End Select
                        Return
                    End If


                Case reqType.CHECKNORRARIAP
                    Dim VerNew As String()
                    VerNew = content.Split(CChar("."))
                    'Encontramos alguna diferencia en mayor versión, menor versión o release
                    If VerNew.Length > 1 Then
                        m_strNewVer = VerNew
                        ' A first part equal to -1 on either side skips the comparison.
                        ' Non-numeric parts throw and are absorbed by the outer Catch.
                        If (Not (CDbl(m_strVer(0)) = -1)) And (Not (CDbl(m_strNewVer(0)) = -1)) Then
                            Dim n As Integer
                            For n = 0 To 1
                                If System.Convert.ToInt32(m_strVer(n)) < Convert.ToInt32(m_strNewVer(n)) Then
                                    'Bajamos a un archivo theNorrariap.upd la versión nueva a instalar
                                    If dlfile(m_strTheNorrariaNewVersionExeURL, m_strTheNorrariaUpdateFile) = False Then
                                        Exit For
                                    End If
                                    Exit For
                                ElseIf System.Convert.ToInt32(m_strVer(n)) > Convert.ToInt32(m_strNewVer(n)) Then
                                    Exit For
                                End If
                            Next


                        End If

                        Return
                    Else
                        Exit Select
                    End If
                Case reqType.PASSWORDRECOVERY
                    Return
                ' The reply is tested for a trailing "OK", but both outcomes just return, so the
                ' local favorites list is not rolled back on failure.
                Case reqType.ADDFAV, reqType.REMFAV, reqType.PLAYFAV
                    Dim login As String = content
                    'Control response
                    If login.EndsWith("OK") Then
                        ' Response correct "OK"
                        Return
                    Else
                        ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                        Return
                    End If
                Case reqType.CHANVIEW
                    Return
                Case reqType.CHANSTART
                    Return
                Case reqType.CHANSTOP
                    Return
                Case reqType.SPREAD
                    Dim login As String() = content.Split(CChar("|"))
                    'Control response
                    If login(0).EndsWith("OK") Then
                        ' Response correct "OK"

                        Return
                    Else
                        ' Response incorrect  (e.g. will return NO|message) will be inserted a simple dot (.)
                        m_strResponseError = "Error sending recommendation mail."
                        Return

                    End If
            End Select


            Return

        Catch ex As Exception
            Return

        Finally
            ' Close the stream object
            If Not (reader Is Nothing) Then
                reader.Close()
            End If
            ' Release the HttpWebResponse.
            If Not (response Is Nothing) Then
                response.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Blocking download. It writes the body into the temp file, with FileMode.Create overwriting
    ''' any old one, then moves that file to destFile. It returns False when the download fails or
    ''' the move throws. File.Move throws when destFile already exists, and in that case the temp
    ''' file is left in place.
    ''' </summary>
    Private Function dlfile(ByVal sourceFile As String, ByVal destFile As String) As Boolean
        Try
            Dim request As HttpWebRequest = Nothing
            Dim response As HttpWebResponse = Nothing
            Dim responseStream As Stream = Nothing
            Dim fileStream As FileStream = Nothing


            Try
                request = CType(WebRequest.Create(sourceFile), HttpWebRequest)
                request.Method = "GET"
                response = CType(request.GetResponse(), HttpWebResponse)
                responseStream = response.GetResponseStream()
                fileStream = New FileStream(m_strTheNorrariaTempFile, FileMode.Create)

                ' Copy the response to the temporary file
                Dim obufferdata(4096) As Byte
                ' Read may return fewer bytes than requested, so each write uses the actual count,
                ' and the loop ends when Read returns 0.
                Dim nObufferByte As Integer = responseStream.Read(obufferdata, 0, 4096)
                While nObufferByte > 0
                    fileStream.Write(obufferdata, 0, nObufferByte)
                    nObufferByte = responseStream.Read(obufferdata, 0, 4096)
                End While
            Catch ex As Exception
                Return False
            Finally
                If Not response Is Nothing Then
                    response.Close()
                End If
                If Not responseStream Is Nothing Then
                    responseStream.Close()
                End If
                If Not fileStream Is Nothing Then
                    fileStream.Close()
                End If
            End Try


            If File.Exists(m_strTheNorrariaTempFile) Then
                File.Move(m_strTheNorrariaTempFile, destFile)
            Else
                Return False
            End If

            Return True

        Catch
            Return False
        End Try
    End Function


    'The date set on the device. Gets offset for server and additional use.
    Public Function localEpoch() As Long
        Return dateToEpoch(DateTime.Now)
    End Function

    'Transform a date to epoch
    Public Function dateToEpoch(ByVal d As Date) As Long
        ' Whole seconds from midnight on 1 January 1970 to d; for example, one minute after that
        ' midnight gives 60. Day and month are both 1, so the string literal reads the same under
        ' either day/month ordering.
        Return DateDiff("s", "00:00:00 1/1/1970", d)
    End Function


    ''' <summary>
    ''' Sends one SMS to a single recipient through Pocket Outlook. Errors from Send are not caught
    ''' here, so they reach the caller.
    ''' </summary>
    Public Sub SendSMS(ByVal phoneNumber As String, ByVal body As String)
        Dim sms As New SmsMessage
        Dim recipient As New Recipient(phoneNumber)
        sms.Body = body
        sms.To.Add(recipient)
        sms.Send()
    End Sub


#Region "Check connection availability"
    ''' <summary>
    ''' Any nonzero value counts as available. If the key cannot be opened, getRegistryValue returns
    ''' -1, which is also nonzero and so gives True.
    ''' </summary>
    Public Function isCellAvailable() As Boolean
        Dim cellaccess As Integer = getRegistryValue("System\State\Phone", "Radio Ready State")
        If cellaccess Then
            Return True
        End If
        Return False
    End Function

    'Reports if Bt is available in the device.
    Public Function isBTAvailable() As Boolean
        ' The values 0 and 8 are treated as unavailable and everything else as available,
        ' including the -1 that getRegistryValue returns on failure.
        Dim btaccess As Integer = getRegistryValue("System\State\Hardware", "Bluetooth")
        If (Not (btaccess = 0)) And (Not (btaccess = 8)) Then
            Return True
        End If
        Return False
    End Function
#End Region '/* End Check connection availability */


    ''' <summary>
    ''' Always returns False; nothing about the device is examined.
    ''' </summary>
    Public Function hasKeyboard()
        Return False
    End Function

#Region "Update registry values"
    ''' <summary>
    ''' Mode 1 stores the playing channel's name if it has one, 2 stores "Stopped", 3 stores the
    ''' last channel ID (or "0" for a random start) and the volume, and 4 stores the user and
    ''' password fields. Any other mode writes nothing.
    ''' </summary>
    Public Sub UpdateRegistry(ByVal Mode As Integer)
        Select Case Mode
            Case 1  'Update to Registry the current Channel
                If Not Norraria.presentChannel(chanField.NAME) = Nothing Then
                    setRegistryValue("CurrentChannel", Norraria.presentChannel(chanField.NAME))
                End If
            Case 2  'Update to Registry an stopped mode
                setRegistryValue("CurrentChannel", "Stopped")
            Case 3  'Update to Registry LastChanId and LastVolume
                If Not m_bRandomStart Then
                    setRegistryValue("LastChanID", m_strLastChanID)
                Else
                    setRegistryValue("LastChanID", "0")
                End If
                setRegistryValue("LastVolume", m_nLastVolume)
            Case 4
                setRegistryValue("User", m_strUser)
                setRegistryValue("Pass", m_strPass)
        End Select
    End Sub
#End Region '/* End Update registry values */

#Region "Registry"

    'Stores a value in the registry
    Private Sub setRegistryValue(ByVal name As String, ByVal value As Object)
        Dim rk As RegistryKey = Nothing
        Try
            rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(m_strRegSoftware, True)
            If rk Is Nothing Then
                rk = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(m_strRegSoftware)
            End If
            rk.SetValue(name, value.ToString(), RegistryValueKind.String)
        Catch ex As Exception
        Finally
            ' Close the key when we are done with it
            If Not (rk Is Nothing) Then
                rk.Close()
            End If
        End Try


    End Sub

    'Gets the registry value
    Private Function getRegistryValue(ByVal path As String, ByVal name As String)
        Try
            Dim rk As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(path, False)
            Dim value As Object = rk.GetValue(name)
            rk.Close()
            Return value
        Catch ex As Exception
            Return -1
        End Try
    End Function


#End Region '/* End Registry */

#Region "Encrypt And Decript Text"
    ' Encrypt a string
    Public Function Encrypt(ByVal Text As String, ByVal SecretPassword As String)


        ' Local variables
        Dim SecretKey As Integer    ' Will hold the secret key we'll be using
        Dim i As Integer            ' Loop variable
        Dim sReturn As String       ' Will hold the encrypted string to be returned

        ' Calculate our secret key.. more or less
        SecretKey = CInt(Int(Math.Sqrt((Len(SecretPassword) * 95))) + 21)

        ' Encrypt the desired string using our returning variable as an accumulator
        For i = 1 To Len(Text)
            sReturn = sReturn & Chr(Asc(Mid(Text, i, 1)) Xor SecretKey)
        Next i

        ' Return result
        Return sReturn

    End Function

    ''' <summary>
    ''' Hashes the bytes produced by Encoding.Default, the system ANSI code page, so non-ASCII input
    ''' can hash differently on devices with other code pages. The 16 digest bytes become 32
    ''' lowercase hex characters.
    ''' </summary>
    Public Function getMd5Hash(ByVal input As String) As String

        ' Create a new instance of the MD5 object.
        Dim md5Hasher As MD5 = MD5.Create()

        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hasher.ComputeHash(Encoding.Default.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes and create a string.
        Dim sBuilder As New StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        Dim i As Integer
        For i = 0 To data.Length - 1
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string.
        Return sBuilder.ToString()

    End Function

#End Region

End Module
