Imports System.IO
Imports System.Xml
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ComponentModel
Imports System.Net
Imports OleDb
Imports MyMsgBox
Imports MyDBCom


Partial Public Class ProgrammUpdateVerwalten
#Region "Deklarationen"
    ''' <summary>
    ''' Default for FIRM; the three-argument constructor overwrites it, and the XML writers copy it
    ''' into the FIRM node.
    ''' </summary>
    Private _FIRM As String = "TORDETRO"
    ''' <summary>
    ''' Version offered by the update source. It starts as 1.1.0 until get_UpdateVersion reads it
    ''' from the version file. get_VersionFromXml also returns it when the XML has no VERSION node.
    ''' </summary>
    Private _versionFromUpdate As Version = New Version("1.01.00")
    Private _aktuelleVersion As Version
    Private _MyPath As String
    ''' <summary>
    ''' When True, startUpdate skips both the check for an already downloaded update and the
    ''' day-interval rule, and goes straight to UpdateStepsInWeb.
    ''' </summary>
    Private _manuellerStart As Boolean = False
    ''' <summary>
    ''' Message helper behind ShowMyMessage. It needs the DB connection and language code that
    ''' set_MsgBox_DBundSpracheinstellungen gives it before the first message is shown.
    ''' </summary>
    Private _dial As MyMsgBox.ClassMyMsgBox = New MyMsgBox.ClassMyMsgBox
    Private _DiaResult As DialogResult
    Private _DBCom As DBCommands
    Private _LandesKennungInput As String
    Private _xmlDoc As XmlDocument
    ''' <summary>
    ''' Path of the XML settings file. Every XML writer rewrites this whole file from XmlDoc.
    ''' </summary>
    Private _path As String
    ''' <summary>
    ''' Location of the version file: a web address when Remote is True, a local file path
    ''' otherwise. Its second line holds the offered version. Its folder part, up to the last "/",
    ''' is also where the hash file is looked up.
    ''' </summary>
    Private _VersionsUrl As String
    Private _BuildUrl As String
    ''' <summary>
    ''' Chooses between a web request and a local StreamReader in get_UpdateVersion.
    ''' </summary>
    Private _remote As Boolean
    ''' <summary>
    ''' Whole days since the DATUM/LETZTE timestamp, computed by getDifDaysFromXml during
    ''' Initialisiere.
    ''' </summary>
    Private _difDays As Integer
    ''' <summary>
    ''' Minimum number of days between automatic searches. The default of 10 is replaced by the
    ''' TAGEN value from the XML during Initialisiere; a negative value disables automatic searching
    ''' in startUpdate.
    ''' </summary>
    Private _difDaysComp As Integer = 10
    Private _SaveAsDialog As Boolean
    Private _SFD As SaveFileDialog = New SaveFileDialog()
    Private _downloadErfolgreich As Boolean = False
    ''' <summary>
    ''' Path of the downloaded update. DownloadErfolgreichBeendet writes it into UpdateAdresse.dat,
    ''' from where later runs read it back as LocaleUpdatePath.
    ''' </summary>
    Private _tempFile As String
    Private _Delay As Integer = 0
    Private _Downloader As MyHttpDownloader
    ''' <summary>
    ''' First line of UpdateAdresse.dat, i.e. the local path of a previously downloaded update; ""
    ''' when that file is missing or unreadable.
    ''' </summary>
    Private _localeUpdatePath As String
    ''' <summary>
    ''' Set True whenever the user declines or the search is not due. While True, DownloadsVorliegen
    ''' skips the install check and at most raises SchliesseProgramm.
    ''' </summary>
    Private _SaveAbgebrochen As Boolean
    ''' <summary>
    ''' Set only by UpdateServiceStarten. DownloadIsComplete is raised only when it is True, so the
    ''' XML is updated only after the service process was launched.
    ''' </summary>
    Private _updateServiceGestartet As Boolean
#End Region
#Region "Properties"
    Public Property FIRM() As String
        Get
            Return _FIRM
        End Get
        Set(ByVal Value As String)
            _FIRM = Value
        End Set
    End Property

    Public Property AktuelleVersion() As Version
        Get
            Return _aktuelleVersion
        End Get
        Set(ByVal Value As Version)
            _aktuelleVersion = Value
        End Set
    End Property

    Public Property VersionFromUpdate() As Version
        Get
            Return _versionFromUpdate
        End Get
        Set(ByVal Value As Version)
            _versionFromUpdate = Value
        End Set
    End Property

    Public Property MyPath() As String
        Get
            Return _MyPath
        End Get
        Set(ByVal Value As String)
            _MyPath = Value
        End Set
    End Property

    Public Property ManuellerStart() As Boolean
        Get
            Return _manuellerStart
        End Get
        Set(ByVal Value As Boolean)
            _manuellerStart = Value
        End Set
    End Property

    Public ReadOnly Property Dial() As MyMsgBox.ClassMyMsgBox
        Get
            Return _dial
        End Get
    End Property

    Public Property DiaResult() As DialogResult
        Get
            Return _DiaResult
        End Get
        Set(ByVal Value As DialogResult)
            _DiaResult = Value
        End Set
    End Property

    Public Property DBCom() As MyDBCom.DBCommands
        Get
            Return _DBCom
        End Get
        Set(ByVal Value As MyDBCom.DBCommands)
            _DBCom = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled by get_Spracheinstellungen during Initialisiere; Nothing before that.
    ''' </summary>
    Public ReadOnly Property LandesKennungInput() As String
        Get
            Return _LandesKennungInput
        End Get
    End Property

    Public ReadOnly Property XmlDoc() As XmlDocument
        Get
            Return _xmlDoc
        End Get
    End Property

    Public Property Path() As String
        Get
            Return _path
        End Get
        Set(ByVal Value As String)
            _path = Value
        End Set
    End Property

    Public Property VersionsUrl() As String
        Get
            Return _VersionsUrl
        End Get
        Set(ByVal Value As String)
            _VersionsUrl = Value
        End Set
    End Property

    Public Property BuildURL() As String
        Get
            Return _BuildUrl
        End Get
        Set(ByVal Value As String)
            _BuildUrl = Value
        End Set
    End Property

    Public Property Remote() As Boolean
        Get
            Return _remote
        End Get
        Set(ByVal Value As Boolean)
            _remote = Value
        End Set
    End Property

    Public Property DifDays() As Integer
        Get
            Return _difDays
        End Get
        Set(ByVal Value As Integer)
            _difDays = Value
        End Set
    End Property

    Public Property DifDaysComp() As Integer
        Get
            Return _difDaysComp
        End Get
        Set(ByVal Value As Integer)
            _difDaysComp = Value
        End Set
    End Property

    Public Property SaveAsDialog() As Boolean
        Get
            Return _SaveAsDialog
        End Get
        Set(ByVal Value As Boolean)
            _SaveAsDialog = Value
        End Set
    End Property

    Public Property DownloadErfolgreich() As Boolean
        Get
            Return _downloadErfolgreich
        End Get
        Set(ByVal Value As Boolean)
            _downloadErfolgreich = Value
        End Set
    End Property

    Public Property TempFile() As String
        Get
            Return _tempFile
        End Get
        Set(ByVal Value As String)
            _tempFile = Value
        End Set
    End Property

    Public Property Delay() As Integer
        Get
            Return _Delay
        End Get
        Set(ByVal Value As Integer)
            _Delay = Value
        End Set
    End Property

    Public Property LocaleUpdatePath() As String
        Get
            Return _localeUpdatePath
        End Get
        Set(ByVal Value As String)
            _localeUpdatePath = Value
        End Set
    End Property

    Public Property SaveAbgebrochen() As Boolean
        Get
            Return _SaveAbgebrochen
        End Get
        Set(ByVal Value As Boolean)
            _SaveAbgebrochen = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the text after the last "/" of BuildUrl, e.g. "a/b/setup.msi" gives "setup.msi". A
    ''' BuildUrl without "/" is returned whole.
    ''' </summary>
    Public ReadOnly Property BuildFileName() As String
        Get
            Dim myParts() As String
            Dim myString As String = _BuildUrl
            myParts = myString.Split(New Char() {"/"c})
            Return myParts(myParts.GetUpperBound(0))
        End Get
    End Property

    ''' <summary>
    ''' Takes the text after the last "." of BuildFileName and prefixes a dot, e.g. "setup.msi"
    ''' gives ".msi". A name without a dot yields "." plus the whole name, e.g. "setup" gives
    ''' ".setup".
    ''' </summary>
    Public ReadOnly Property BuildFileExtention() As String
        Get
            Dim myParts() As String
            Dim myString As String = BuildFileName
            myParts = myString.Split(New Char() {"."c})
            Return "." + myParts(myParts.GetUpperBound(0))
        End Get
    End Property
#End Region
#Region "Konstruktoren"
    ''' <summary>
    ''' Leaves XmlDoc as Nothing, so the XML-reading and XML-writing methods need the three-argument
    ''' constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    Public Sub New(ByVal path As String, ByVal AktuelleVersion As Version, ByVal firma As String)

        ' _path must be set before erzeugeXml, which writes to Path.
        _path = path

        Me.AktuelleVersion = AktuelleVersion
        FIRM = firma

        _xmlDoc = New XmlDocument

        ' An existing settings file is loaded as is. Otherwise erzeugeXml builds a new one from
        ' AktuelleVersion and FIRM, which is why both are assigned first.
        If File.Exists(path) Then
            XmlDoc.Load(path)
        Else
            erzeugeXml()
        End If
    End Sub
#End Region
#Region "Methoden"
    ''' <summary>
    ''' Returns the MD5 digest as 32 hex digits, using the uppercase letters produced by Hex, or ""
    ''' when the file cannot be opened or read.
    ''' </summary>
    Public Function MD5LocaleFileHash(ByVal sFile As String) As String
        'Probleme bei einer  Datei ab 2GB 

        Dim oMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim hash As String = ""
        Dim hashByte() As Byte
        Dim tmpStr As String = ""

        Try
            Using fs As New System.IO.FileStream(sFile, System.IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read, 8192)
                ' ComputeHash streams the whole file in 8192-byte buffers; the digest is then
                ' taken from oMD5.Hash after the stream is closed.
                oMD5.ComputeHash(fs)
                fs.Close()
            End Using
        Catch ex As Exception
            Return ""
        End Try

        hashByte = oMD5.Hash


        For i As Integer = 0 To hashByte.Length - 1
            'Hier wird sozusagen das Byte(i) in einen Hex-Wert umgewandelt.
            tmpStr = Hex(hashByte(i))

            ' Hex drops leading zeros, so a byte of 10 gives "A" and is padded to "0A". This keeps
            ' every byte at two digits and the total at 32 characters.
            If Len(tmpStr) = 1 Then tmpStr = CStr("0" & tmpStr) ' Wenn es nur 1-stellig then eine 0 voranstellen

            hash = hash & tmpStr 'den neu erzeugen Hex-Wert dem bisherigen Wert hinzufügen
        Next

        Return hash 'return hash

    End Function

    ''' <summary>
    ''' Cuts VersionsUrl after its last "/", e.g. "a/b/version.txt" gives "a/b/". Callers append the
    ''' hash file name to it. Without any "/", LastIndexOf returns -1 and the result is "".
    ''' </summary>
    Public Function ErmittleHashUrl() As String
        Dim zeichen As Integer
        Dim HashUrl As String

        zeichen = VersionsUrl.LastIndexOf("/")
        HashUrl = VersionsUrl.Substring(0, zeichen + 1)

        Return HashUrl
    End Function

    ''' <summary>
    ''' Writes AktuelleVersion and FIRM into the existing file and does nothing if the file is
    ''' absent. Any exception is swallowed.
    ''' </summary>
    Public Sub schreibAktuelleVersionInXml()
        'Hallo hier kommt die version
        If File.Exists(Path) Then
            Dim myNode As XmlNode
            Dim iLastNode As Integer
            Dim iLoop As Integer
            Dim replaceNode As XmlNode
            Try
                Dim sw As New System.IO.StreamWriter(Path, False)
                Dim xw As New XmlTextWriter(sw)
                ' ChildNodes(1) is ROOT because erzeugeXml puts the XML declaration at index 0.
                ' All XML methods here depend on that layout.
                iLastNode = XmlDoc.ChildNodes(1).ChildNodes.Count
                For iLoop = 0 To iLastNode - 1
                    If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("VERSION") Then
                        myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                        replaceNode = myNode
                        ' The "V" prefix is stripped again by get_VersionFromXml through
                        ' Substring(1).
                        replaceNode.InnerText = "V" & AktuelleVersion.ToString
                        XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                    End If
                    If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("FIRM") Then
                        myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                        replaceNode = myNode
                        replaceNode.InnerText = FIRM
                        XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                    End If

                Next

                ' Saving through xw writes onto sw, which was opened with append False, so the
                ' file is replaced completely.
                XmlDoc.Save(xw)
                xw.Close()
                sw.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a new settings file with the layout the other methods expect: the declaration, then
    ''' ROOT holding FIRM, VERSION, DATUM with the LETZTE attribute, and TAGEN.
    ''' </summary>
    Private Sub erzeugeXml()
        If Not File.Exists(Path) Then
            Dim programm As XmlNode
            Dim firma As XmlNode
            Dim version As XmlNode
            Dim datumElement As XmlNode
            Dim datum As XmlNode
            Dim tage As XmlNode

            Try
                Dim sw As New System.IO.StreamWriter(Path, False)
                Dim xw As New XmlTextWriter(sw)

                Dim decl As XmlDeclaration = XmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)

                ' DocumentElement is still Nothing here, so InsertBefore appends the declaration
                ' and it becomes child 0, ahead of ROOT.
                XmlDoc.InsertBefore(decl, XmlDoc.DocumentElement)

                programm = XmlDoc.CreateElement("ROOT")

                XmlDoc.AppendChild(programm)

                firma = XmlDoc.CreateElement("FIRM")
                firma.InnerText = FIRM
                version = XmlDoc.CreateElement("VERSION")
                version.InnerText = "V" & AktuelleVersion.ToString
                datumElement = XmlDoc.CreateElement("DATUM")
                datum = XmlDoc.CreateAttribute("LETZTE")
                ' Written with the current culture's format. get_DateUpdateSearchFromXml parses it
                ' with DateTime.Parse in the current culture, so both sides must run under the
                ' same culture.
                datum.Value = Now.ToString
                datumElement.Attributes.Append(datum)
                tage = XmlDoc.CreateElement("TAGEN")
                ' With TAGEN 0 and DATUM set to now, DifDays is 0 right after creation, so
                ' startUpdate's interval test (DifDays > 0) only passes from the next day on.
                tage.InnerText = CStr(0)

                ' PrependChild puts FIRM first, giving the order FIRM, VERSION, DATUM, TAGEN.
                programm.PrependChild(firma)

                programm.AppendChild(version)
                programm.AppendChild(datumElement)
                programm.AppendChild(tage)

                XmlDoc.Save(xw)
                xw.Close()
                sw.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as schreibAktuelleVersionInXml but stores VersionFromUpdate. Once the update is
    ''' recorded, vergleicheVersion returns False until a newer version is offered.
    ''' </summary>
    Private Sub update_FirmUndVersionInXml()
        'Hallo hier kommt die firma in Xml
        Dim myNode As XmlNode
        Dim iLastNode As Integer
        Dim iLoop As Integer
        Dim replaceNode As XmlNode
        Try
            Dim sw As New System.IO.StreamWriter(Path, False)
            Dim xw As New XmlTextWriter(sw)
            iLastNode = XmlDoc.ChildNodes(1).ChildNodes.Count
            For iLoop = 0 To iLastNode - 1
                If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("VERSION") Then
                    myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                    replaceNode = myNode
                    replaceNode.InnerText = "V" & VersionFromUpdate.ToString
                    XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                End If
                If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("FIRM") Then
                    myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                    replaceNode = myNode
                    replaceNode.InnerText = FIRM
                    XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                End If

            Next

            XmlDoc.Save(xw)
            xw.Close()
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the interval in TAGEN. The parameter shadows the DifDaysComp property, so the
    ''' property keeps its value until the next Initialisiere reads TAGEN back.
    ''' </summary>
    Public Sub update_DifDaysCmpInXml(ByVal DifDaysComp As Integer)
        Dim myNode As XmlNode
        Dim iLastNode As Integer
        Dim iLoop As Integer
        Dim replaceNode As XmlNode
        Try
            Dim sw As New System.IO.StreamWriter(Path, False)
            Dim xw As New XmlTextWriter(sw)
            iLastNode = XmlDoc.ChildNodes(1).ChildNodes.Count
            For iLoop = 0 To iLastNode - 1
                If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("TAGEN") Then
                    myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                    replaceNode = myNode
                    replaceNode.InnerText = CStr(DifDaysComp)
                    XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                End If
            Next

            XmlDoc.Save(xw)
            xw.Close()
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stamps the current time into DATUM, which restarts the DifDays count for the next
    ''' startUpdate.
    ''' </summary>
    Public Sub update_DateUpdateSearchInXml()
        Dim myNode As XmlNode
        Dim iLastNode As Integer
        Dim iLoop As Integer
        Dim replaceNode As XmlNode
        Try
            Dim sw As New System.IO.StreamWriter(Path, False)
            Dim xw As New XmlTextWriter(sw)
            iLastNode = XmlDoc.ChildNodes(1).ChildNodes.Count
            For iLoop = 0 To iLastNode - 1
                If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("DATUM") Then
                    myNode = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop)
                    replaceNode = myNode
                    ' Item(0) is the LETZTE attribute, the only attribute erzeugeXml gives DATUM.
                    replaceNode.Attributes.Item(0).Value = Now.ToString
                    XmlDoc.ChildNodes.Item(1).ReplaceChild(myNode, replaceNode)
                End If
            Next

            XmlDoc.Save(xw)
            xw.Close()
            sw.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns line zeilenIndex, counting from 1, of the response body; e.g. 3 skips two lines and
    ''' returns the third. It returns "" on any request failure, and Nothing when the body has fewer
    ''' lines.
    ''' </summary>
    Private Function ReadInternetFile(ByVal url As String, ByVal zeilenIndex As Integer) As String
        Dim rtn As String = ""

        Try
            Dim wRequest As System.Net.WebRequest = System.Net.WebRequest.Create(url) 'Sende Anfrage an URL

            wRequest.Method = "GET"
            Using wResponse As System.Net.WebResponse = wRequest.GetResponse()

                Using sr As New System.IO.StreamReader(wResponse.GetResponseStream()) 'Schreibe Antwort in einen Stream
                    For i As Integer = 1 To zeilenIndex - 1
                        sr.ReadLine()
                    Next
                    rtn = sr.ReadLine() 'Lies eine Zeile aus dem Stream

                    sr.Close()
                End Using
                wResponse.Close()
            End Using

        Catch ex As Exception
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Local counterpart of ReadInternetFile with the same line numbering; zeilenIndex 0 or 1 both
    ''' read the first line.
    ''' </summary>
    Private Function ReadLocalFile(ByVal path As String, ByVal zeilenIndex As Integer) As String
        Dim rtn As String = ""

        Try
            Dim sr As New System.IO.StreamReader(path) 'Schreibe Antwort in einen Stream
            For i As Integer = 1 To zeilenIndex - 1
                sr.ReadLine()
            Next
            rtn = sr.ReadLine() 'Lies eine Zeile aus dem Stream
            sr.Close()
        Catch ex As Exception
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Replaces the file contents with Inhalt plus a line break; write errors are ignored.
    ''' </summary>
    Private Sub WriteLocalFile(ByVal Path As String, ByVal Inhalt As String)

        Try
            Dim sr As New System.IO.StreamWriter(Path, False) 'Schreibe Antwort in einen Stream
            sr.WriteLine(Inhalt)
            sr.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when a response arrives. Non-success HTTP statuses also make GetResponse
    ''' throw, so they count as unavailable.
    ''' </summary>
    Private Function IsURLAvailable(ByVal sURL As String) As Boolean
        ' use Try block in case the connection times out; better safe than sorry. 
        Try
            'Connect to the website

            Dim request As HttpWebRequest = CType(HttpWebRequest.Create(sURL), HttpWebRequest)

            With request
                ' Uses the system proxy and the current user's credentials, so the probe also
                ' works behind an authenticating proxy.
                .Proxy = WebRequest.DefaultWebProxy
                .Credentials = CredentialCache.DefaultCredentials
            End With

            ' Get the response to the request. If it fails it will throw an exception.
            Dim response As WebResponse = request.GetResponse()
            ' Success
            response.Close()
            Return True
        Catch excpt As Exception
            ' Site would not load.  Hence it is not available.
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Pings only when a network adapter is up. The timeout is 500 milliseconds, and a failed or
    ''' throwing ping gives False.
    ''' </summary>
    Private Function InternetAvailable() As Boolean
        If My.Computer.Network.IsAvailable Then
            Try
                Return My.Computer.Network.Ping("www.w3.org", 1000 * 0.5)
            Catch
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The order matters: the message box needs the language code that get_Spracheinstellungen
    ''' fetches, and the two XML reads fill DifDays and DifDaysComp for startUpdate's interval test.
    ''' DBCom must be assigned before this runs.
    ''' </summary>
    Private Function Initialisiere() As OleDbConnection
        Dim DBCon As OleDbConnection

        DBCon = get_DBCon()
        get_Spracheinstellungen()
        set_MsgBox_DBundSpracheinstellungen()
        getDifDaysFromXml()
        get_DifDaysCmpFromXml()

        Return DBCon
    End Function

    Private Function get_DBCon() As OleDbConnection
        Return DBCom.ConProgrDB
    End Function

    Private Sub get_Spracheinstellungen()
        Dim spr As MyDBCom.Spracheinstellungen
        spr = New MyDBCom.Spracheinstellungen(DBCom)
        spr.SpracheinstellungenLesenKennungFuerEingabe()
        _LandesKennungInput = spr.LandesKennungInput

    End Sub

    Private Sub set_MsgBox_DBundSpracheinstellungen()
        Dial.DBCon = DBCom.ConProgrDB
        Dial.LandesKennungInput = LandesKennungInput
    End Sub

    Private Sub getDifDaysFromXml()
        Dim difTime As TimeSpan
        Dim difDate As DateTime

        difDate = get_DateUpdateSearchFromXml()
        difTime = Now.Subtract(difDate)
        ' CInt rounds to the nearest whole number, with halves going to the even number, e.g. 2.5
        ' days gives 2 and 3.6 days gives 4.
        DifDays = CInt(difTime.TotalDays)
    End Sub

    Private Sub get_DifDaysCmpFromXml()
        Dim lastNode As Integer
        Dim iLoop As Integer

        lastNode = XmlDoc.ChildNodes(1).ChildNodes.Count

        For iLoop = 0 To lastNode - 1
            If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("TAGEN") Then
                ' Integer.Parse throws on non-numeric text, and the exception propagates through
                ' Initialisiere to startUpdate.
                DifDaysComp = Integer.Parse(XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).InnerText)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Without a DATUM node the default DateTime.MinValue is returned, so DifDays becomes very
    ''' large and the search counts as due.
    ''' </summary>
    Private Function get_DateUpdateSearchFromXml() As DateTime
        Dim lastNode As Integer
        Dim iLoop As Integer
        Dim DatFromXml As DateTime

        lastNode = XmlDoc.ChildNodes(1).ChildNodes.Count

        For iLoop = 0 To lastNode - 1
            If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("DATUM") Then
                DatFromXml = DateTime.Parse(XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Attributes.Item(0).Value)
            End If
        Next

        Return DatFromXml

    End Function

    Private Function get_VersionFromXml() As Version
        Dim lastNode As Integer
        Dim iLoop As Integer
        Dim VerFromXml As Version
        Dim sVersion As String

        VerFromXml = VersionFromUpdate
        lastNode = XmlDoc.ChildNodes(1).ChildNodes.Count

        For iLoop = 0 To lastNode - 1
            If XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).Name.Equals("VERSION") Then
                ' Substring(1) drops the "V" prefix, e.g. "V1.2.3" gives Version 1.2.3.
                sVersion = XmlDoc.ChildNodes(1).ChildNodes.Item(iLoop).InnerText.Substring(1)
                VerFromXml = New Version(sVersion)
            End If
        Next

        Return VerFromXml
    End Function

    ''' <summary>
    ''' Reads the second line of the version file and drops its first character, e.g. "V2.3.1" gives
    ''' 2.3.1. On any failure VersionFromUpdate keeps its previous value. SearchUpdate compares
    ''' whatever this property holds at that moment.
    ''' </summary>
    Public Sub get_UpdateVersion()
        If Remote Then
            Try
                Dim wRequest As System.Net.WebRequest = System.Net.WebRequest.Create(VersionsUrl) 'Sende Anfrage an URL

                wRequest.Method = "GET"
                Using wResponse As System.Net.WebResponse = wRequest.GetResponse()

                    Using sr As New System.IO.StreamReader(wResponse.GetResponseStream()) 'Schreibe Antwort in einen Stream
                        sr.ReadLine()
                        VersionFromUpdate = New Version(sr.ReadLine().Substring(1))
                        'Lies eine Zeile aus dem Stream

                        sr.Close()
                    End Using
                    wResponse.Close()
                End Using
            Catch ex As Exception

            End Try
        Else
            Try
                Dim sr As New System.IO.StreamReader(VersionsUrl) 'Schreibe Antwort in einen Stream
                sr.ReadLine()
                VersionFromUpdate = New Version(sr.ReadLine().Substring(1))
                'Lies eine Zeile aus dem Stream
                sr.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' True only when the offered version is strictly greater than the recorded one, e.g. 1.2.0
    ''' against 1.1.5. By Version rules, 1.2 counts as lower than 1.2.0 because its missing build
    ''' part is -1.
    ''' </summary>
    Private Function vergleicheVersion() As Boolean
        Select Case VersionFromUpdate.CompareTo(get_VersionFromXml)
            Case Is > 0 'Version1 is larger than version 2.
                Return True
            Case 0 ' Version1 and version2 are equal.
            Case -1 'Version1 is less than version2.
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Shows the dialog modally. It gets this instance as UpdateVerw, plus the connection and
    ''' language code, so it can act on this object.
    ''' </summary>
    Private Sub ShowErinnerungsDialog(ByVal DBCon As OleDbConnection)
        Dim Erinn As Erinnerungsdialog

        Erinn = New Erinnerungsdialog()

        Erinn.DBCon = DBCon
        Erinn.LandesKennungInput() = LandesKennungInput
        Erinn.UpdateVerw = Me
        Erinn.ShowDialog()
    End Sub

    ''' <summary>
    ''' Passes all arguments to Dial.DiaResult and keeps the answer in DiaResult for the callers'
    ''' branches.
    ''' </summary>
    Public Function ShowMyMessage(ByVal ParamArray MsgParaList() As Object) As System.Windows.Forms.DialogResult

        DiaResult = Dial.DiaResult(MsgParaList)
        Return DiaResult

    End Function

    ''' <summary>
    ''' Compares the local file's MD5 with the first line of the hash file. Both are uppercased, so
    ''' letter case does not matter. It returns False when the local file does not exist.
    ''' </summary>
    Private Function IsDateiVollstaendig(ByVal localePath As String, ByVal Url As String) As Boolean
        If System.IO.File.Exists(localePath) Then
            Dim CurrenthashLocal As String = MD5LocaleFileHash(localePath).ToUpper

            Dim ReadhashOnline As String = ReadInternetFile(Url, 1).ToUpper
            If CurrenthashLocal.Equals(ReadhashOnline) Then Return True
        End If
        Return False
    End Function

    Private Sub localeUpdatePathErmitteln(ByVal adresseDatei As String)
        LocaleUpdatePath = ReadLocalFile(adresseDatei, 1)
    End Sub

    ''' <summary>
    ''' Err when the reachability probe fails or the version comparison throws, e.g. on malformed
    ''' VERSION text. Otherwise Yes or No comes from vergleicheVersion.
    ''' </summary>
    Public Function SearchUpdate() As SearchResult

        If IsURLAvailable("http://www.w3.org") Then
            Try
                If vergleicheVersion() Then
                    Return SearchResult.Yes
                Else
                    Return SearchResult.No
                End If
            Catch ex As Exception
                Return SearchResult.Err
            End Try
        Else
            Return SearchResult.Err
        End If
    End Function

    ''' <summary>
    ''' For BuildUrl ending in "setup.msi" this sets FileName "setup.msi", DefaultExt ".msi" and
    ''' Filter " *.msi|*.msi", which is the description followed by the pattern.
    ''' </summary>
    Private Sub InitialiseSFD()

        _SFD.FileName = BuildFileName
        _SFD.DefaultExt = Me.BuildFileExtention
        _SFD.Filter = " *" & Me.BuildFileExtention & "|*" & Me.BuildFileExtention

    End Sub

    ''' <summary>
    ''' Repeats until the random name does not exist yet. GetTempPath ends with a separator, so
    ''' plain concatenation gives a valid path.
    ''' </summary>
    Private Function GetRandomTempFile() As String
        Dim fileName As String
        Do
            fileName = System.IO.Path.GetTempPath() + System.IO.Path.GetRandomFileName()
        Loop While System.IO.File.Exists(fileName)
        Return fileName
    End Function

    ''' <summary>
    ''' Runs on this class's own DownloadIsComplete event. It records VersionFromUpdate and FIRM,
    ''' then restarts the day count, so the started update is not offered again.
    ''' </summary>
    Private Sub ProgrammUpdateVerwalten_DownloadIsComplete(ByVal Sender As Object) Handles Me.DownloadIsComplete
        'Schreibe Neue Version in Xml
        update_FirmUndVersionInXml()

        'schreibe neue Suchzeit in Xml
        update_DateUpdateSearchInXml()
    End Sub

    ''' <summary>
    ''' MyPath is joined by plain concatenation, so it must end with a separator. Clearing
    ''' SaveAbgebrochen first makes DownloadsVorliegen actually check the new file and offer the
    ''' install.
    ''' </summary>
    Public Sub DownloadErfolgreichBeendet(ByVal Sender As Object)
        'Schreibe Url der Update-Datei in Datei
        WriteLocalFile(MyPath + "UpdateAdresse.dat", _tempFile)
        SaveAbgebrochen = False
        DownloadsVorliegen(False)
    End Sub

    ''' <summary>
    ''' schliesse decides whether SchliesseProgramm is raised after a decline, after finding no
    ''' newer version, or when SaveAbgebrochen is set. If the file fails the hash check, no event is
    ''' raised.
    ''' </summary>
    Public Sub DownloadsVorliegen(ByVal schliesse As Boolean)
        Dim norveraFilemd5 As String
        If Not SaveAbgebrochen Then
            'Zur Methode ErmittleUpdatePath
            localeUpdatePathErmitteln(MyPath + "UpdateAdresse.dat")
            norveraFilemd5 = ErmittleHashUrl()
            'weiter nach prüfungsdatum etc usw
            If Not LocaleUpdatePath.Equals("") Then
                ' And evaluates both operands. Each test therefore hashes the file, reads the
                ' remote hash and probes the network, and the ElseIf repeats all three.
                If IsDateiVollstaendig(LocaleUpdatePath, norveraFilemd5 + "Update_md5_hash.dat") And SearchUpdate() = SearchResult.Yes Then
                    DiaResult = ShowMyMessage(1026)
                    If DiaResult = Windows.Forms.DialogResult.Yes Then
                        UpdateServiceStarten(LocaleUpdatePath)
                        If _updateServiceGestartet Then RaiseEvent DownloadIsComplete(Me)
                    Else
                        If schliesse Then
                            RaiseEvent SchliesseProgramm(Me)
                        End If
                    End If
                ElseIf IsDateiVollstaendig(LocaleUpdatePath, norveraFilemd5 + "Update_md5_hash.dat") And SearchUpdate() = SearchResult.No Then
                    'Keine neue Version bekannt
                    DownloadErfolgreich = True
                    If schliesse Then
                        RaiseEvent SchliesseProgramm(Me)
                    End If
                End If
            End If
        Else
            If schliesse Then
                RaiseEvent SchliesseProgramm(Me)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spaces in the path become "!" so it reaches UpdateService.exe as a single argument. Shell
    ''' returns at once because Wait is False. If launching throws, the flag stays False and no
    ''' DownloadIsComplete follows.
    ''' </summary>
    Public Sub UpdateServiceStarten(ByVal UpdatePath As String)
        Dim Path As String = UpdatePath
        Path = Path.Replace(" ", "!")
        _updateServiceGestartet = False
        Try
            Shell(MyPath + "UpdateService.exe " + Path, AppWinStyle.NormalFocus, False, -1)
            _updateServiceGestartet = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Main entry. Initialisiere must run first because the branches rely on DifDays, DifDaysComp
    ''' and the message box setup.
    ''' </summary>
    Public Sub startUpdate()
        Dim DBCon As OleDbConnection
        Dim norveraFilemd5 As String


        DBCon = Initialisiere()

        ' Automatic start: a complete, newer download is offered for install. A complete but not
        ' newer one ends quietly. Otherwise the web search runs only when the interval has
        ' elapsed.
        If Not ManuellerStart Then
            'Zur Methode ErmittleUpdatePath
            localeUpdatePathErmitteln(MyPath + "UpdateAdresse.dat")
            norveraFilemd5 = ErmittleHashUrl()
            'weiter nach prüfungsdatum etc usw
            If Not LocaleUpdatePath.Equals("") Then
                If IsDateiVollstaendig(LocaleUpdatePath, norveraFilemd5 + "Update_md5_hash.dat") And (SearchUpdate() = SearchResult.Yes) Then
                    'Update ist heruntergeladen, bezogen auf die letzte suche im Internet
                    DownloadErfolgreich = True
                    DiaResult = ShowMyMessage(1026) 'Update ist da
                    If DiaResult = Windows.Forms.DialogResult.Yes Then
                        UpdateServiceStarten(LocaleUpdatePath)
                        If _updateServiceGestartet Then RaiseEvent DownloadIsComplete(Me)
                    Else
                        SaveAbgebrochen = False
                    End If
                ElseIf IsDateiVollstaendig(LocaleUpdatePath, norveraFilemd5 + "Update_md5_hash.dat") And SearchUpdate() = SearchResult.No Then
                    'Update ist heruntergeladen, bezogen auf die letzte suche im Internet. Es gibt aber mittlerweile kein neues Update
                    DownloadErfolgreich = True
                    Exit Sub
                ElseIf ((DifDaysComp >= 0) And (DifDays > 0) And (DifDays >= DifDaysComp)) Then
                    UpdateStepsInWeb(DBCon)
                Else
                    'Weniger als DifDaysComp Tage seit letzter Suche.
                    SaveAbgebrochen = True
                    Exit Sub
                End If
            Else
                If ((DifDaysComp >= 0) And (DifDays > 0) And (DifDays >= DifDaysComp)) Then
                    UpdateStepsInWeb(DBCon)
                Else
                    'Weniger als DifDaysComp Tage seit letzter Suche.
                    SaveAbgebrochen = True
                    Exit Sub
                End If
            End If
        Else
            UpdateStepsInWeb(DBCon)

        End If


    End Sub

    ''' <summary>
    ''' Asks whether to search, passing DifDays. If a newer version exists it asks again, passing
    ''' the version text, and Yes hands VersionsUrl to StarteDownload. A SearchResult of Err lands
    ''' in the same branch as No.
    ''' </summary>
    Private Sub UpdateStepsInWeb(ByVal DBCon As OleDbConnection)

        'Update kann vorliegen. Neue Version? Suche
        'Dialog ob nach update gesucht werden soll.
        DiaResult = ShowMyMessage(1020, DifDays)
        If DiaResult = DialogResult.Yes Then
            If SearchUpdate() = SearchResult.Yes Then
                ' Für Update Ja oder Abbrechen fragen
                Try
                    DiaResult = ShowMyMessage(1023, VersionFromUpdate.ToString)

                    If DiaResult = Windows.Forms.DialogResult.Yes Then
                        StarteDownload(VersionsUrl)
                    Else
                        SaveAbgebrochen = True
                        ShowErinnerungsDialog(DBCon)
                    End If
                Catch
                    ' An exception while asking or starting the download is treated like a
                    ' decline, but without the reminder dialog.
                    SaveAbgebrochen = True
                End Try
            Else
                SaveAbgebrochen = True
                DiaResult = ShowMyMessage(1021)
            End If
            'Keine Update Suche
        Else
            SaveAbgebrochen = True
            ShowErinnerungsDialog(DBCon)
        End If
    End Sub

#End Region
    
#Region "Ereignisse"
    ''' <summary>
    ''' Err is 3; the value 2 is not used.
    ''' </summary>
    Public Enum SearchResult
        No = 0
        Yes = 1
        Err = 3
    End Enum

    Public Delegate Sub DownloadIsCompleteEventHandler(ByVal Sender As Object)
    ''' <summary>
    ''' Raised after UpdateService.exe was launched. This class handles it itself to update the XML,
    ''' and outside subscribers receive it as well.
    ''' </summary>
    Public Event DownloadIsComplete As DownloadIsCompleteEventHandler
    Public Delegate Sub SchliesseProgrammEventHandler(ByVal Sender As Object)
    ''' <summary>
    ''' Raised by DownloadsVorliegen only when called with schliesse True.
    ''' </summary>
    Public Event SchliesseProgramm As SchliesseProgrammEventHandler
#End Region

End Class
