' Loads the program's setup from an INI-style file into the form's global variables, its three
' graphs and the per-channel sensor table. IniRead reads the sections in a fixed order:
' Application, Graph, DataLog, then STM-2. Each read passes a fallback, either built-in text or a
' My.Settings value. Order matters in two places: channel defaults set in the Application pass are
' overwritten in the STM-2 pass, and the freq and thick graphs copy their margin or scroll factor
' from the rate graph. Any exception stops reading where it happens and is shown in a message box,
' and every value already assigned stays in place.
Option Strict Off
Option Explicit On

Partial Friend Class remain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records the file name in SetupFile as well as reading it. The parameter is ByRef, but it is
    ''' never reassigned here.
    ''' </summary>
    Public Sub IniRead(ByRef sFileName As String)
        ' 11/19/14 Cleanup and adjustments for today's version of Visual Basic
        ' ver 1.2.1
        ' 01/06/15 Add more graph features
        ' ver 1.2.5
        ' 02/04/15 Add read of GraphXRange and arrange for saved values for GraphXRange and Y Min/Max for STM2
        ' 02/05/15 Break out Gif and Log saving to separate common for Scan and Run graphs
        ' 02/05/15 Add more graph features; remove Y Axis Resolution menu item from both graphs
        ' ver 1.3.1
        ' 02/09/15 return gnSample to IniVer 0
        ' ver 1.4.0
        ' 02/15/15 move qpodsrows here for cleanliness; add cleanup

        Dim sSection As String
        Dim sKey As String
        Dim sDefault As String
        ' Index is the channel counter for both channel loops, which run from 0 through LAST_CHAN.
        Dim Index As Short

        Try
            ' The reader is built before the empty-name test, so that test only decides whether
            ' any value gets read.
            Dim ini As New iniFile(sFileName)

            ' An empty name leaves through Exit Try. No setting is read, no message appears and
            ' SetupFile keeps its old value.
            If sFileName = "" Then
                Exit Try
            End If

            ' A missing file is only reported and reading continues. The reads below are then
            ' expected to yield their fallbacks, as the message says.
            If Not ini.IsOpen Then
                MsgBox(sFileName & " Not Found." & Chr(13) & Chr(10) & "Continuing with defaults.", vbInformation)
            End If
            SetupFile = sFileName

            With ini

                ' Application
                sSection = "Application"

                ' IniVer is read first because the Select Case blocks further down switch on it.
                ' Each of those blocks has only a Case Else.
                glIniVer = .ReadIniStr(sSection, "IniVer", "0")
                gnOnTop = .ReadIniStr(sSection, "OnTop", "0")
                ' Locked goes through CBool, so "0" gives 0 and any nonzero number or "True" gives
                ' 1. Text that CBool cannot convert throws and lands in the Catch.
                gbEditLocked = If(CBool(.ReadIniStr(sSection, "Locked", "0")), 1, 0)
                glRunNum = .ReadIniStr(sSection, "RunNum", "1")
                glUnits = .ReadIniStr(sSection, "Units", "0")
                glRate = .ReadIniStr(sSection, "Rate", "0")
                ' A Rate of 0 formats rates with one decimal place, and any other value gives two.
                If glRate = 0 Then glRateFmt = "0.0" Else glRateFmt = "0.00"
                ' Every channel gets a new filter with the same Filter size. Density, z-factor and
                ' tooling are reset to their defaults here, and the STM-2 loop below replaces
                ' those three from each sensor's entry.
                For Index = 0 To LAST_CHAN
                    gcRateFilter(Index) = New cFilter
                    gcRateFilter(Index).Size = .ReadIniStr(sSection, "Filter", "1")
                    gdDensity(Index) = DEFAULT_DENSITY
                    gdZFactor(Index) = DEFAULT_ZFACTOR
                    gdTooling(Index) = DEFAULT_TOOLING
                Next

                ' Since only Case Else exists, every IniVer reads Sample the same way, with a
                ' default of 10.
                Select Case glIniVer
                    Case Else
                        gnSample = CInt(.ReadIniStr(sSection, "Sample", "10"))
                End Select

                ' One Freq key holds semicolon-separated fields, read by position: field 1 is the
                ' max, 2 the min and 3 the initial value. With the default text this gives max
                ' 6100000, min 5000000 and init 6000000. The fourth field is not read here.
                gdFreqMax = .ReadIniStr(sSection, "Freq", "6100000;5000000;6000000;1", 1, ";")
                gdFreqMin = .ReadIniStr(sSection, "Freq", "6100000;5000000;6000000;1", 2, ";")
                gdFreqInit = .ReadIniStr(sSection, "Freq", "6100000;5000000;6000000;1", 3, ";")

                sSection = "Graph"
                ' Each graph gets the same sequence: titles, cleared data, one line, a 500-point
                ' limit, X limits of (0,0) for auto scale, an X step of 0.1, then the shared X
                ' range and its own Y limits.
                rateGraph.mainTitle = .ReadIniStr(sSection, "Rate Graph Title", My.Settings.rateGraphTitle)
                ' The keys "Graph X Title" and "GraphXRange" are shared by all three graphs, so
                ' one file value sets them together.
                rateGraph.xTitle = .ReadIniStr(sSection, "Graph X Title", "Time")
                rateGraph.yTitle = .ReadIniStr(sSection, "Rate Graph Y Title", "Å/s")
                rateGraph.resetData()
                rateGraph.lineCount = 1
                rateGraph.maxPoints(500)
                rateGraph.setXLimits(0, 0)   ' default to auto scale
                rateGraph.xStep = 10 / 100
                rateGraph.setXRange(.ReadIniSingle(sSection, "GraphXRange", My.Settings.GraphXRange))
                rateGraph.setYLimits( _
                               .ReadIniSingle(sSection, "rateGraphYMin", My.Settings.rateGraphYMin), _
                               .ReadIniSingle(sSection, "rateGraphYMax", My.Settings.rateGraphYMax))
                ' Set Graph Grids
                ' If Solid Zero False then default is dashed for both x and Y
                rateGraph.yGridSolidZero = My.Settings.rateSolidYZero
                ' The rate graph's solid-zero flag, set just above, comes only from My.Settings.
                ' The thick graph reads its flag from the file, and the freq graph fixes it at
                ' False.
                rateGraph.xGridResolution = .ReadIniSingle(sSection, "rateGraphXGridResolution", My.Settings.rateGraphXGridResolution)
                rateGraph.yGridResolution = .ReadIniSingle(sSection, "rateGraphYGridResolution", My.Settings.rateGraphYGridResolution)
                ' Boolean reads take their fallback as text, which is why each My.Settings boolean
                ' is passed through ToString.
                rateGraph.yGridEnable = .ReadIniBool(sSection, "rateGraphYGridEnable", My.Settings.rateGraphYGridEnable.ToString)
                rateGraph.xGridResolution = .ReadIniSingle(sSection, "rateGraphXGridResolution", My.Settings.rateGraphXGridResolution)
                rateGraph.xGridEnable = .ReadIniBool(sSection, "rateGraphXGridEnable", My.Settings.rateGraphXGridEnable.ToString)
                ' Set Graph x and y Axis text
                rateGraph.xAxisEnabled = .ReadIniBool(sSection, "rateGraphXAxisEnable", My.Settings.rateGraphXAxisEnable.ToString)
                rateGraph.xAxisTickResolution = .ReadIniSingle(sSection, "rateGraphXTickResolution", My.Settings.rateGraphXTickResolution)
                rateGraph.yAxisEnabled = .ReadIniBool(sSection, "rateGraphYAxisEnable", My.Settings.rateGraphYAxisEnable.ToString)
                rateGraph.yAxisTickResolution = .ReadIniSingle(sSection, "rateGraphYTickResolution", My.Settings.rateGraphYTickResolution)
                rateGraph.yAxisDigits = 2    ' Mod 01/06/14
                ' add axis interval changes 01/06/15
                rateGraph.xAxisTextMajorInterval = .ReadIniSingle(sSection, "xAxisTextMajorInterval", My.Settings.xAxisTextMajorInterval)
                rateGraph.xAxisTextMinorInterval = .ReadIniSingle(sSection, "xAxisTextMinorInterval", My.Settings.xAxisTextMinorInterval)
                ' 01/07/14
                rateGraph.lines(0).color = My.Settings.Line1Color
                ' Colors for all eight lines come only from My.Settings, even though lineCount is
                ' 1. Indexing up to lines(7) means each graph's lines array must hold at least
                ' eight entries.
                rateGraph.lines(1).color = My.Settings.Line2Color
                rateGraph.lines(2).color = My.Settings.Line3Color
                rateGraph.lines(3).color = My.Settings.Line4Color
                rateGraph.lines(4).color = My.Settings.Line5Color
                rateGraph.lines(5).color = My.Settings.Line6Color
                rateGraph.lines(6).color = My.Settings.Line7Color
                rateGraph.lines(7).color = My.Settings.Line8Color
                ' applyChanges is called once per graph, after all of that graph's properties are
                ' assigned.
                rateGraph.applyChanges()

                ' Same sequence as the rate graph, using thick-specific keys and settings.
                thickGraph.mainTitle = .ReadIniStr(sSection, "Thick Graph Title", My.Settings.thickGraphTitle)
                thickGraph.xTitle = .ReadIniStr(sSection, "Graph X Title", "Time")
                thickGraph.yTitle = .ReadIniStr(sSection, "Thick Graph Y Title", "kÅ")
                thickGraph.resetData()
                thickGraph.lineCount = 1
                thickGraph.maxPoints(500)
                thickGraph.setXLimits(0, 0)   ' default to auto scale
                thickGraph.xStep = 10 / 100
                thickGraph.setXRange(.ReadIniSingle(sSection, "GraphXRange", My.Settings.GraphXRange))
                thickGraph.setYLimits( _
                               .ReadIniSingle(sSection, "thickGraphYMin", My.Settings.thickGraphYMin), _
                               .ReadIniSingle(sSection, "thickGraphYMax", My.Settings.thickGraphYMax))
                ' Set Graph Grids
                thickGraph.yGridSolidZero = (.ReadIniBool(sSection, "thickSolidYZero", My.Settings.thickSolidYZero.ToString))
                ' Unlike the rate graph, the solid-zero flag above comes from the file key
                ' thickSolidYZero.
                thickGraph.xGridResolution = .ReadIniSingle(sSection, "thickGraphXGridResolution", My.Settings.thickGraphXGridResolution)
                thickGraph.yGridResolution = .ReadIniSingle(sSection, "thickGraphYGridResolution", My.Settings.thickGraphYGridResolution)
                thickGraph.yGridEnable = .ReadIniBool(sSection, "thickGraphYGridEnable", My.Settings.thickGraphYGridEnable.ToString)
                thickGraph.xGridResolution = .ReadIniSingle(sSection, "thickGraphXGridResolution", My.Settings.thickGraphXGridResolution)
                thickGraph.xGridEnable = .ReadIniBool(sSection, "thickGraphXGridEnable", My.Settings.thickGraphXGridEnable.ToString)
                ' Set Graph x and y Axis text
                thickGraph.xAxisEnabled = .ReadIniBool(sSection, "thickGraphXAxisEnable", My.Settings.thickGraphXAxisEnable.ToString)
                thickGraph.xAxisTickResolution = .ReadIniSingle(sSection, "thickGraphXTickResolution", My.Settings.thickGraphXTickResolution)
                thickGraph.yAxisEnabled = .ReadIniBool(sSection, "thickGraphYAxisEnable", My.Settings.thickGraphYAxisEnable.ToString)
                thickGraph.yAxisTickResolution = .ReadIniSingle(sSection, "thickGraphYTickResolution", My.Settings.thickGraphYTickResolution)
                thickGraph.yAxisDigits = 2
                thickGraph.xAxisTextMajorInterval = .ReadIniSingle(sSection, "xAxisTextMajorInterval", My.Settings.xAxisTextMajorInterval)
                thickGraph.xAxisTextMinorInterval = .ReadIniSingle(sSection, "xAxisTextMinorInterval", My.Settings.xAxisTextMinorInterval)
                thickGraph.lines(0).color = My.Settings.Line1Color
                thickGraph.lines(1).color = My.Settings.Line2Color
                thickGraph.lines(2).color = My.Settings.Line3Color
                thickGraph.lines(3).color = My.Settings.Line4Color
                thickGraph.lines(4).color = My.Settings.Line5Color
                thickGraph.lines(5).color = My.Settings.Line6Color
                thickGraph.lines(6).color = My.Settings.Line7Color
                thickGraph.lines(7).color = My.Settings.Line8Color
                thickGraph.applyChanges()

                ' Same sequence again for the freq graph, which has its own keys, no solid zero
                ' and wider axis labels.
                freqGraph.mainTitle = .ReadIniStr(sSection, "Freq Graph Title", My.Settings.freqGraphTitle)
                freqGraph.xTitle = .ReadIniStr(sSection, "Graph X Title", "Time")
                freqGraph.yTitle = .ReadIniStr(sSection, "Freq Graph Y Title", "MHz")
                freqGraph.resetData()
                freqGraph.lineCount = 1
                freqGraph.maxPoints(500)
                freqGraph.setXLimits(0, 0)   ' default to auto scale
                freqGraph.xStep = 10 / 100
                freqGraph.setXRange(.ReadIniSingle(sSection, "GraphXRange", My.Settings.GraphXRange))
                freqGraph.setYLimits( _
                               .ReadIniSingle(sSection, "freqGraphYMin", My.Settings.freqGraphYMin), _
                               .ReadIniSingle(sSection, "freqGraphYMax", My.Settings.freqGraphYMax))
                ' Set Graph Grids
                freqGraph.yGridSolidZero = False
                freqGraph.xGridResolution = .ReadIniSingle(sSection, "freqGraphXGridResolution", My.Settings.freqGraphXGridResolution)
                freqGraph.yGridResolution = .ReadIniSingle(sSection, "freqGraphYGridResolution", My.Settings.freqGraphYGridResolution)
                freqGraph.yGridEnable = .ReadIniBool(sSection, "freqGraphYGridEnable", My.Settings.freqGraphYGridEnable.ToString)
                freqGraph.xGridResolution = .ReadIniSingle(sSection, "freqGraphXGridResolution", My.Settings.freqGraphXGridResolution)
                freqGraph.xGridEnable = .ReadIniBool(sSection, "freqGraphXGridEnable", My.Settings.freqGraphXGridEnable.ToString)
                ' Set Graph x and y Axis text
                freqGraph.xAxisEnabled = .ReadIniBool(sSection, "freqGraphXAxisEnable", My.Settings.freqGraphXAxisEnable.ToString)
                freqGraph.xAxisTickResolution = .ReadIniSingle(sSection, "freqGraphXTickResolution", My.Settings.freqGraphXTickResolution)
                freqGraph.yAxisEnabled = .ReadIniBool(sSection, "freqGraphYAxisEnable", My.Settings.freqGraphYAxisEnable.ToString)
                freqGraph.yAxisTickResolution = .ReadIniSingle(sSection, "freqGraphYTickResolution", My.Settings.freqGraphYTickResolution)
                ' Five Y-axis digits here, against two on the other graphs, to show frequency
                ' values with more precision.
                freqGraph.yAxisDigits = 5    'mod for freq
                ' Five more than the other graphs' margin, for the longer labels.
                freqGraph.leftMargin = rateGraph.leftMargin + 5
                freqGraph.xAxisTextMajorInterval = .ReadIniSingle(sSection, "xAxisTextMajorInterval", My.Settings.xAxisTextMajorInterval)
                freqGraph.xAxisTextMinorInterval = .ReadIniSingle(sSection, "xAxisTextMinorInterval", My.Settings.xAxisTextMinorInterval)
                freqGraph.lines(0).color = My.Settings.Line1Color
                freqGraph.lines(1).color = My.Settings.Line2Color
                freqGraph.lines(2).color = My.Settings.Line3Color
                freqGraph.lines(3).color = My.Settings.Line4Color
                freqGraph.lines(4).color = My.Settings.Line5Color
                freqGraph.lines(5).color = My.Settings.Line6Color
                freqGraph.lines(6).color = My.Settings.Line7Color
                freqGraph.lines(7).color = My.Settings.Line8Color
                freqGraph.applyChanges()

                ' XUnits is stored under the Graph section but kept as a global rather than on any
                ' one graph.
                glXUnits = .ReadIniStr(sSection, "XUnits", "0")
                ' The scroll factor defaults to 0.75 and is set on the rate graph first. The other
                ' two graphs then copy it, so one XScroll value drives all three graphs.
                rateGraph.setScrollFactor(.ReadIniSingle(sSection, "XScroll", 3 / 4))
                thickGraph.setScrollFactor(rateGraph.getScrollFactor())
                freqGraph.setScrollFactor(rateGraph.getScrollFactor())
                sSection = "DataLog"
                ' DataLog holds logging options; the log file name defaults to STM2.log.
                glLogEnabled = .ReadIniStr(sSection, "LogEnabled", "0")
                gnLogType = .ReadIniStr(sSection, "LogType", "0")
                gsLogFile = .ReadIniStr(sSection, "LogFile", "STM2.log")
                ' LogMultiple goes through CDbl, so non-numeric text throws and ends the read.
                glLogMultiple = CDbl(.ReadIniStr(sSection, "LogMultiple", "1"))
                sSection = "STM-2"
                ' Each channel has one entry whose six semicolon-separated fields are read by
                ' position.
                For Index = 0 To LAST_CHAN
                    gsChanName(Index) = ""
                    ' Keys are 1-based, so channel 0 reads "Sensor 1".
                    sKey = "Sensor " & Index + 1
                    Select Case glIniVer
                        Case Else
                            ' The fallback is the key plus this text, for example "Sensor
                            ' 1;100;100;10000;;False". That gives name Sensor 1, density 100,
                            ' z-factor 100, tooling 10000, an empty serial number and the show box
                            ' cleared.
                            sDefault = ";100;100;10000;;False"
                            ' The name is cleared just before this read and then trimmed. When the
                            ' key is absent, the key text itself becomes the channel name.
                            gsChanName(Index) = Trim(.ReadIniStr(sSection, sKey, sKey & sDefault, 1, ";"))
                            ' The file stores scaled numbers: density and z-factor are divided by
                            ' 1000, and tooling by 100. For example, 100 becomes 0.1 and 10000
                            ' becomes 100. Any result outside its MIN/MAX bounds is replaced by
                            ' the default without a message.
                            gdDensity(Index) = .ReadIniStr(sSection, sKey, sKey & sDefault, 2, ";") / 1000
                            If gdDensity(Index) < MIN_DENSITY Or MAX_DENSITY < gdDensity(Index) Then gdDensity(Index) = DEFAULT_DENSITY
                            gdZFactor(Index) = .ReadIniStr(sSection, sKey, sKey & sDefault, 3, ";") / 1000
                            If gdZFactor(Index) < MIN_ZFACTOR Or MAX_ZFACTOR < gdZFactor(Index) Then gdZFactor(Index) = DEFAULT_ZFACTOR
                            gdTooling(Index) = .ReadIniStr(sSection, sKey, sKey & sDefault, 4, ";") / 100
                            If gdTooling(Index) < MIN_TOOLING Or MAX_TOOLING < gdTooling(Index) Then gdTooling(Index) = DEFAULT_TOOLING
                            ' The serial number is the fifth field, trimmed, and may be empty.
                            gsChanSN(Index) = Trim(.ReadIniStr(sSection, sKey, sKey & sDefault, 5, ";"))
                            ' Boolean.Parse accepts only True or False text, case-insensitive.
                            ' Anything else throws, the Catch shows it, and later channels keep
                            ' their Application-pass defaults. The qpodsRows checkboxes must
                            ' already exist before this runs.
                            DirectCast(qpodsRows(Index, QPODS_TABLE_SHOW), CheckBox).Checked = Boolean.Parse(Trim(.ReadIniStr(sSection, sKey, sKey & sDefault, 6, ";")))
                    End Select
                Next
            End With
            ' The reader is dropped here on success. On an exception this step is skipped.
            ini = Nothing
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace. Settings assigned before
            ' the failure are not rolled back.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Class
