Public Class TimeCode

    Public _pathToVideoFile As String = ""
    Public _pathToXMLFile As String = ""
    Public _rawTimeCode As String = ""
    Public _timeCode As String = ""
    Public _nrOfFrames As Integer = 0
    ''' <summary>
    ''' Nothing is 0 for Decimal, and convertToFrames reads 0 as "use this field".
    ''' </summary>
    Public _framesPerSecond As Decimal = Nothing
    Public _duration As String = ""

    ''' <summary>
    ''' Errors are reported through this event, not through exceptions. After raising it, methods
    ''' return "", 0 or Nothing.
    ''' </summary>
    Public Event throwError(ByVal codeBlock As String, ByVal message As String)
    
    ''' <summary>
    ''' Kept private so that every instance is given a video path.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <param name="pathToVideoFile"></param>
    Public Sub New(ByVal pathToVideoFile As String)
        _pathToVideoFile = pathToVideoFile

        'location exists
        If Not IO.File.Exists(pathToVideoFile) Then
            ' This is raised while New runs, before a caller can attach a handler, so no handler
            ' receives it. The object is still created with the given path.
            RaiseEvent throwError("Constructor", "File " & _pathToVideoFile & "does not exists.")                       'fout: bestand wordt niet gevonden
        Else
            'ok
        End If
    End Sub

    ''' <summary>
    ''' return the timecode
    ''' </summary>
    ''' <returns></returns>
    Public Function obtainTimeCode() As String
        'get location of XML file
        getPathToXMLFile()

        'extract raw timecode
        extractRawTimeCode()

        'convert to something visbile
        convertToTimeCode()

        'done!
        Return (_timeCode)
    End Function

    ''' <summary>
    ''' returns the timecode in "frame format" so simply a number for comparision's sake
    ''' </summary>
    ''' <returns></returns>
    Public Function obtainTimeCodeInFrames() As Integer
        ' The path and raw timecode are cached in fields, so a second call on the same object
        ' reuses them instead of rereading.
        getPathToXMLFile()

        extractRawTimeCode()
        extractFramesPerSecond()                                'important: must be done before the conversion!
        ' Its result is not used in the frame count. It reloads the file and refreshes _duration.
        extractDuration()


        ' No arguments are passed, so this relies on _rawTimeCode and _framesPerSecond being
        ' filled by the steps above.
        Return convertToFrames()

    End Function

    ''' <summary>
    ''' Converts a timecode in formatt HH:MM:SS:FF to frames.
    ''' </summary>
    ''' <param name="timeCode"></param>
    ''' <param name="fps"></param>
    ''' <returns></returns>
    Public Function timeCodeToFrames(ByVal timeCode As String, ByVal fps As Decimal) As Integer
        'timecode must be in format HH:MM:SS:FF
        If timeCode.Length <> 11 Then
            RaiseEvent throwError("timeCodeToFrames", "The timecode " & timeCode & " length is not 11 chars.")
            Return 0
        End If

        'fps greater then 0
        If fps = Nothing Then
            ' Decimal Nothing is 0, so only zero is rejected and negative rates pass.
            RaiseEvent throwError("timeCodeToFrames", "The framerate " & fps & " is not valid")
            Return 0
        End If

        Dim timecodeParts() As String

        timecodeParts = timeCode.Split({":"c})

        ' The parts are converted to numbers implicitly. A non-numeric part throws instead of
        ' returning 0, and fewer than four colon-separated parts throws on indexing. At 25 fps
        ' "00:01:02:03" gives 1500 + 50 + 3 = 1553.
        Return timecodeParts(0) * 3600 * fps + timecodeParts(1) * 60 * fps + timecodeParts(2) * fps + timecodeParts(3)


    End Function

    ''' <summary>
    ''' Will sum two timecodes in HH:MM:SS:FF format and will return the total in the format in the parameter timeCodeFormat like decimal, hh:mm:ss:ff
    ''' Will return nothing if something crashes.
    ''' </summary>
    ''' <param name="timeCode1"></param>
    ''' <param name="timeCode2"></param>
    ''' <param name="fps"></param>
    ''' <param name="method"></param>
    ''' <returns></returns>
    Public Function sumTimeCodes(ByVal timeCode1 As String, ByVal timeCode2 As String, ByVal fps As Decimal, ByVal method As timeCodeFormat) As Object
        

        ' A rejected timecode counts as 0 frames after throwError is raised, and the sum goes on
        ' with the other value.
        Dim frames1 As Integer = timeCodeToFrames(timeCode1, fps)
        Dim frames2 As Integer = timeCodeToFrames(timeCode2, fps)

        Dim result As Object = Nothing
        Dim totalFrames As Integer = frames1 + frames2
        
        ' Any other format value leaves the result as Nothing.
        If method = timeCodeFormat.inFrames Then
            result = totalFrames
        ElseIf method = timeCodeFormat.asTimeCode Then
            result = framesToTimeCode(totalFrames, fps)
        Else
            'ERROR!
        End If

        Return result

    End Function


    ''' <summary>
    ''' Will substract back timecodeFirst from timeCodeLast and will return the total in the format in the parameter timeCodeFormat like decimal, hh:mm:ss:ff
    ''' Will return nothing if something crashes.
    ''' Warning: the function will not check if the first timecode more than the second timecode!
    ''' </summary>
    ''' <param name="timeCodelast"></param>
    ''' <param name="timeCodefirst"></param>
    ''' <param name="fps"></param>
    ''' <param name="method"></param>
    ''' <returns></returns>
    Public Function substractTimeCodes(ByVal timeCodelast As String, ByVal timeCodefirst As String, ByVal fps As Decimal, ByVal method As timeCodeFormat) As Object
        ' The result is last minus first and may be negative.
        Dim framesLast As Integer = timeCodeToFrames(timeCodelast, fps)
        Dim framesFirst As Integer = timeCodeToFrames(timeCodefirst, fps)

        Dim result As Object = Nothing
        Dim totalFrames As Integer = framesLast - framesFirst

        If method = timeCodeFormat.inFrames Then
            result = totalFrames
        ElseIf method = timeCodeFormat.asTimeCode Then
            result = framesToTimeCode(totalFrames, fps)
        Else
            'ERROR!
        End If

        Return result

    End Function

    ''' <summary>
    ''' will convert the number of frames to a a timecode
    ''' </summary>
    ''' <param name="nrFrames"></param>
    ''' <param name="fps"></param>
    ''' <returns></returns>
    Public Function framesToTimeCode(ByVal nrFrames As Integer, ByVal fps As Decimal) As String
        Dim remainingFrames, framesPerHour, framesPerMinute, framesPerSecond, frames, minutes, seconds, houres, residue As Integer

        'example: timecode = 61305
        'fps = 25

        remainingFrames = nrFrames  '61305

        ' These are Integer, so with a non-whole fps each rate is rounded when stored and the
        ' split uses the rounded values.
        framesPerHour = 3600 * fps                                       '90000
        framesPerMinute = 60 * fps                                         '1500
        framesPerSecond = 1 * fps                                          '25


        'calculating houres
        remainingFrames = nrFrames Mod framesPerHour                            '61305 mod 90000 = 61305          61305-0=61305    
        houres = (nrFrames - remainingFrames) / framesPerHour                   '0
        remainingFrames = nrFrames - houres * framesPerHour




        'calculating minutes
        residue = remainingFrames Mod (60 * fps)                            '1530
        minutes = (remainingFrames - residue) / framesPerMinute                   '39    
        remainingFrames = remainingFrames - minutes * framesPerMinute

        'calculating seconds
        frames = remainingFrames Mod fps
        seconds = (remainingFrames - frames) / fps                                       '15




        ' Hours never wrap at 24. At 25 fps, 61305 frames gives 00:40:52:05. Mod keeps the sign of
        ' the dividend, so -30 frames gives 00:00:-1:-5.
        Return correctFormat(houres.ToString) + ":" + correctFormat(minutes.ToString) + ":" + correctFormat(seconds.ToString) + ":" + correctFormat(frames.ToString)



    End Function

  
    ''' <summary>
    ''' will add a leading zero to a string with should be a number between 0 and 9
    ''' </summary>
    ''' <param name="timeData"></param> 
    ''' <returns></returns>
    Private Function correctFormat(ByVal timeData As String)
        ' Only single-character values are padded, so "-5" or three-digit hours stay as they are.
        If timeData.Length = 1 Then
            Return "0" + timeData
        End If

        Return timeData

    End Function

    ''' <summary>
    ''' searches for the location of the XML file
    ''' </summary>
    ''' <param name="tPathToVideoFile">the location of the videoFile (absolute</param>
    ''' <returns></returns>
    Private Function getPathToXMLFile(Optional ByVal tPathToVideoFile = "") As String


        'init
        Dim pathToXML As String

        If (tPathToVideoFile.Equals("")) Then
            'so if no good path is given, use that of this object
            If Not _pathToXMLFile.Equals("") Then
                ' After the first call the path is fixed, and calls without an argument skip both
                ' the derivation and the existence check.
                Return _pathToXMLFile
            End If

            tPathToVideoFile = _pathToVideoFile
        End If


        'replace the extension of the video file

        pathToXML = (tPathToVideoFile.Substring(0, Math.Abs(tPathToVideoFile.Length - 4)) + "M01.XML")


        'set global variable
        _pathToXMLFile = pathToXML

        'check if file exists
        If Not IO.File.Exists(_pathToXMLFile) Then
            ' _pathToXMLFile was set just above, so later calls without an argument get this path
            ' back even though the file is missing.
            RaiseEvent throwError("getPathToXMLFile", "XML file " & pathToXML & " does not exists.")
            Return ("")

        End If

        'done
        Return pathToXML

    End Function


    ''' <summary>
    ''' extracts the line from the XML file with the timecode
    ''' </summary>
    ''' <param name="tPathToXMLFile"></param>
    ''' <returns>full line in XML file (in raw timecode format)</returns>
    Private Function extractRawTimeCode(Optional ByVal tPathToXMLFile = "") As String

        If (tPathToXMLFile.Equals("")) Then
            'so if no good path is given, use that of this object
            If Not _rawTimeCode.Equals("") Then
                Return _rawTimeCode
            End If

            tPathToXMLFile = _pathToXMLFile

        End If

        'check file
        If Not IO.File.Exists(tPathToXMLFile) Then
            RaiseEvent throwError("getPathToXMLFile", "XML file " + tPathToXMLFile + " does not exists.")
            Return ("")
        End If

        Dim xmlFile As System.Xml.XmlDocument
        Dim XmlString As String


        xmlFile = New System.Xml.XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities that the sidecar file
        ' refers to. Each Load below repeats this setting.
        xmlFile.XmlResolver = Nothing

        ' Malformed XML makes Load throw; it is not reported through throwError.
        xmlFile.Load(tPathToXMLFile)

        XmlString = CrawlXmlNodes(xmlFile.ChildNodes, "LtcChange", "value")

        ' An empty result is stored too, so the next call reads the file again.
        _rawTimeCode = XmlString

        Return XmlString

    End Function

    ''' <summary>
    ''' Crawls all child nodes and looks for nodes ('nameOfChld') with attribute 'nameOfAttribute' 
    ''' </summary>
    ''' <param name="nodes">list of node to crawl</param>
    ''' <param name="nameOfChild">name of node to search for</param>
    ''' <param name="nameOfAttribute">name of attribute to search for</param>
    ''' <returns></returns>
    Private Function CrawlXmlNodes(ByVal nodes As System.Xml.XmlNodeList, ByVal nameOfChild As String, ByVal nameOfAttribute As String)

        Dim ret As String

        ' The search is depth-first and the first match in document order wins. Names must match
        ' exactly, so "LtcChangeTable" does not satisfy a search for "LtcChange".
        For Each node As System.Xml.XmlNode In nodes

            ' A node with the right name is not searched any deeper. If it lacks the attribute,
            ' its children are skipped and the crawl moves on to its siblings.
            If (node.Name = nameOfChild) Then         'if the node is the node we are searching for

                For Each attr As System.Xml.XmlAttribute In node.Attributes

                    If (attr.Name = nameOfAttribute) Then     'look for the correct attribute

                        ' An empty attribute value is returned as it is. A recursive caller treats
                        ' it as not found and keeps searching.
                        Return attr.Value                            'return it
                    End If
                Next

            ElseIf node.HasChildNodes Then

                ret = CrawlXmlNodes(node.ChildNodes, nameOfChild, nameOfAttribute)

                If Not String.IsNullOrEmpty(ret) Then
                    Return ret
                End If

            End If
        Next

        ' An empty string means nothing was found. Callers pass it on, and the later length checks
        ' reject it.
        Return ""
    End Function

    ''' <summary>
    ''' will convert the raw timecode (as in the xml-file) to a timecode in the format HH : MM : SS : FF
    ''' tRawTimeCode is a string of 8 bytes each representing a character).
    ''' this format is
    ''' (h)(h):(m)(m):(s)(s):(f)(f)
    ''' in fact we have to reverse this
    ''' 
    ''' </summary>
    ''' <param name="rawTimeCode">8 byte string of numbers</param>
    ''' <returns>
    ''' converted string
    ''' </returns>
    Public Function convertToTimeCode(Optional ByVal rawTimeCode As String = "") As String

        'watch out, will not convert to FPS

        Dim converted As String
        Dim hh, mm, ss, ff As String

        If rawTimeCode.Equals("") Then
            'so if no good path is given, use that of this object
            If Not _timeCode.Equals("") Then
                Return _timeCode
            End If

            rawTimeCode = _rawTimeCode
        End If

        'check lenght
        If rawTimeCode.Length <> 8 Then
            RaiseEvent throwError("convertToTimeCode", "Invalid length of timecode, timecode: " & rawTimeCode)
            Return ""
        End If

        'use substring to seperate different parts
        hh = rawTimeCode.Substring(6, 2)
        ' The raw value holds the pairs in reverse order, FFSSMMHH, so "24153910" becomes
        ' "10:39:15:24".
        mm = rawTimeCode.Substring(4, 2)
        ss = rawTimeCode.Substring(2, 2)
        ff = rawTimeCode.Substring(0, 2)

        converted = (hh + ":" + mm + ":" + ss + ":" + ff)

        ' Only the object's own start timecode is stored here; durations passed in by
        ' extractDuration and extractFramesPerSecond are returned without replacing it.
        If rawTimeCode = _rawTimeCode Then _timeCode = converted

        Return converted
    End Function

    ''' <summary>
    ''' will convert the timecode (as in the XML-file) to the number of frames (so for comparision's sake)
    ''' </summary>
    ''' <param name="rawTimeCode"></param>
    ''' <param name="fps"></param>
    ''' <returns></returns>
    Private Function convertToFrames(Optional ByVal rawTimeCode As String = "", Optional ByVal fps As Decimal = Nothing) As Integer

        'watch out, will not convert to FPS

        Dim hh, mm, ss, ff As String

        If rawTimeCode.Equals("") Then

            rawTimeCode = _rawTimeCode
        End If

        ' An fps of 0, the default, means _framesPerSecond is used instead.
        If fps.Equals(Nothing) Then

            fps = _framesPerSecond
        End If

        'check lenght
        If rawTimeCode.Length <> 8 Then
            RaiseEvent throwError("convertToTimeCode", "Invalid length of timecode, timecode: " & rawTimeCode)
            Return 0
        End If

        'use substring to seperate different parts
        hh = rawTimeCode.Substring(6, 2)
        mm = rawTimeCode.Substring(4, 2)
        ss = rawTimeCode.Substring(2, 2)
        ff = rawTimeCode.Substring(0, 2)

        ' Val gives 0 for non-numeric pairs instead of throwing. At 25 fps "24153910" gives
        ' 10*90000 + 39*1500 + 15*25 + 24 = 958899 frames. The Decimal result is rounded into the
        ' Integer.
        _nrOfFrames = (Val(hh) * 3600 * fps + Val(mm) * 60 * fps + Val(ss) * fps + Val(ff))

        Return _nrOfFrames

    End Function


    ''' <summary>
    ''' will fill _framesPerSecond.
    ''' Warning: extractFPS expect a _rawTimeCode filled in (extractRawTimeCode())
    ''' </summary>
    Private Function extractFramesPerSecond(Optional ByVal tPathToXMLFile = "") As Decimal

        If tPathToXMLFile.Equals("") Then
            tPathToXMLFile = _pathToXMLFile
        End If

        'check file
        If Not IO.File.Exists(tPathToXMLFile) Then
            RaiseEvent throwError("getPathToXMLFile", "XML file " + tPathToXMLFile + " does not exists.")
            Return 0
        End If

        Dim xmlFile As System.Xml.XmlDocument
        Dim XmlString As String
        Dim XmlString2 As String
        Dim d As String


        xmlFile = New System.Xml.XmlDocument
        xmlFile.XmlResolver = Nothing
        xmlFile.Load(tPathToXMLFile)

        ' The duration is read here too, which refreshes _duration.
        XmlString = CrawlXmlNodes(xmlFile.ChildNodes, "Duration", "value")
        d = convertToTimeCode(XmlString)

        _duration = d

        XmlString2 = CrawlXmlNodes(xmlFile.ChildNodes, "LtcChangeTable", "tcFps")       'Get FPS

        ' The attribute text is converted implicitly to Decimal. An empty or non-numeric tcFps
        ' throws rather than raising throwError.
        _framesPerSecond = XmlString2

        Return _framesPerSecond
    End Function


    ''' <summary>
    ''' extracts the duration from the XML file 
    ''' </summary>
    ''' <param name="tPathToXMLFile"></param>
    ''' <returns>full line in XML file (in raw timecode format)</returns>
    Public Function extractDuration(Optional ByVal tPathToXMLFile = "") As String


        If tPathToXMLFile.Equals("") Then
            tPathToXMLFile = _pathToXMLFile
        End If

        'check file
        If Not IO.File.Exists(tPathToXMLFile) Then
            RaiseEvent throwError("getPathToXMLFile", "XML file " + tPathToXMLFile + " does not exists.")
            Return ""
        End If

        Dim xmlFile As System.Xml.XmlDocument
        Dim XmlString As String
        Dim durationInTimeCode As String


        xmlFile = New System.Xml.XmlDocument
        xmlFile.XmlResolver = Nothing
        xmlFile.Load(tPathToXMLFile)

       
        XmlString = CrawlXmlNodes(xmlFile.ChildNodes, "Duration", "value")

        durationInTimeCode = convertToTimeCode(XmlString)

        _duration = durationInTimeCode

        Return _duration

    End Function

End Class
