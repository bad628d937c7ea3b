' Holds a graph's display settings: axis auto-scaling and limits, which series and markers to
' show, and cursor positions. It moves them to and from an XML element tagged GraphSettings. The
' constructor and Load both start from LoadDefaultSettings, so a tag missing from the XML leaves
' its default, and Save relies on this by leaving out several flags when they hold their default
' value. LoadSetting reads the same tags without resetting first, so it lays the XML over whatever
' the object already holds. A second group of properties (High, Low, the TstResultView values, the
' cached point lists and the drawing positions) is plain state for callers and never takes part in
' the XML. Errors in the XML methods are logged through LogError and then rethrown.
Imports System.Runtime.InteropServices

''' <summary>
''' This class contains properties and methods for graph settings
''' </summary>
Public Class GraphSettings
    Implements IGraphSettings
    ''' <summary>
    ''' Backing flags for the AutoScale and Show properties. LoadDefaultSettings gives each its
    ''' starting value, and Save writes some of them only when they differ from that value.
    ''' </summary>
    Private autoScaleXTrue, autoScaleYTrue, showMaxTrue, showMinTrue, showAvgTrue, showStackTrue, showLeakRateTrue, showVolumeLostTrue, showDetectLevelTrue, showLimitsTrue As Boolean
    ''' <summary>
    ''' Axis limits, reset to 0.0 by LoadDefaultSettings; Save always writes all four, whatever the
    ''' auto-scale flags say.
    ''' </summary>
    Private axisXMin, axisXMax, axisYMin, axisYMax As Double
    Private gUtilities As DVUtils.GUtilities = New DVUtils.GUtilitiesClass()
    Private showCursorTrue As Boolean
    ''' <summary>
    ''' Cursor positions and the differences between them. They go into the XML only while
    ''' showCursorTrue is True.
    ''' </summary>
    Private horizontalCursorPoint1, horizontalCursorPoint2, cursorHorizontalDifference, verticalCursorPoint1, verticalCursorPoint2, cursorVerticalDifference As Double
    ''' <summary>
    ''' Neither flag is touched by LoadDefaultSettings or by the XML methods, so each keeps whatever
    ''' a caller last set (False on a new object).
    ''' </summary>
    Private isStoreSettingsCalledValue, showPreviousDataValue As Boolean
    ''' <summary>
    ''' Percent forms of the cursor points, persisted under the same ShowCursor condition as the
    ''' plain points.
    ''' </summary>
    Private horizontalCursorPercentPoint1, horizontalCursorPercentPoint2, verticalCursorPercentPoint1, verticalCursorPercentPoint2 As Double


#Region "Interface Declaration"
    ''' <summary>
    ''' The properties in this region read and write their fields directly, with no checks. A change
    ''' shows up in XML only when Save is next called.
    ''' </summary>
    Public Property AutoScaleX() As Boolean Implements IGraphSettings.AutoScaleX
        Get
            Return autoScaleXTrue
        End Get
        Set(value As Boolean)
            autoScaleXTrue = value
        End Set
    End Property

    Public Property AutoScaleY() As Boolean Implements IGraphSettings.AutoScaleY
        Get
            Return autoScaleYTrue
        End Get
        Set(value As Boolean)
            autoScaleYTrue = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here keeps MinX below MaxX or MinY below MaxY; the four limits are stored exactly as
    ''' given.
    ''' </summary>
    Public Property MaxX() As Double Implements IGraphSettings.MaxX
        Get
            Return axisXMax
        End Get
        Set(value As Double)
            axisXMax = value
        End Set
    End Property

    Public Property MaxY() As Double Implements IGraphSettings.MaxY
        Get
            Return axisYMax
        End Get
        Set(value As Double)
            axisYMax = value
        End Set
    End Property

    Public Property MinX() As Double Implements IGraphSettings.MinX
        Get
            Return axisXMin
        End Get
        Set(value As Double)
            axisXMin = value
        End Set
    End Property

    Public Property MinY() As Double Implements IGraphSettings.MinY
        Get
            Return axisYMin
        End Get
        Set(value As Double)
            axisYMin = value
        End Set
    End Property

    Public Property ShowDetectLevel() As Boolean Implements IGraphSettings.ShowDetectLevel
        Get
            Return showDetectLevelTrue
        End Get
        Set(value As Boolean)
            showDetectLevelTrue = value
        End Set
    End Property

    Public Property ShowLeakRate() As Boolean Implements IGraphSettings.ShowLeakRate
        Get
            Return showLeakRateTrue
        End Get
        Set(value As Boolean)
            showLeakRateTrue = value
        End Set
    End Property

    Public Property ShowStacked() As Boolean Implements IGraphSettings.ShowStacked
        Get
            Return showStackTrue
        End Get
        Set(value As Boolean)
            showStackTrue = value
        End Set
    End Property

    Public Property ShowVolumeLost() As Boolean Implements IGraphSettings.ShowVolumeLost
        Get
            Return showVolumeLostTrue
        End Get
        Set(value As Boolean)
            showVolumeLostTrue = value
        End Set
    End Property

    Public Property ShowLimits() As Boolean Implements IGraphSettings.ShowLimits
        Get
            Return showLimitsTrue
        End Get
        Set(value As Boolean)
            showLimitsTrue = value
        End Set
    End Property

    Public Property ShowMax() As Boolean Implements IGraphSettings.ShowMax
        Get
            Return showMaxTrue
        End Get
        Set(value As Boolean)
            showMaxTrue = value
        End Set
    End Property

    Public Property ShowMin() As Boolean Implements IGraphSettings.ShowMin
        Get
            Return showMinTrue
        End Get
        Set(value As Boolean)
            showMinTrue = value
        End Set
    End Property

    ''' <summary>
    ''' ShowAvg has no XML tag in Save, LoadSetting or Load. It starts True from LoadDefaultSettings
    ''' and changes only through this setter.
    ''' </summary>
    Public Property ShowAvg() As Boolean Implements IGraphSettings.ShowAvg
        Get
            Return showAvgTrue
        End Get
        Set(value As Boolean)
            showAvgTrue = value
        End Set
    End Property

    ''' <summary>
    ''' The cursor point setters store values only. They do not recompute HorizontalDifference or
    ''' VerticalDifference.
    ''' </summary>
    Public Property CursorHorizontalPoint1() As Double Implements IGraphSettings.CursorHorizontalPoint1
        Get
            Return horizontalCursorPoint1
        End Get
        Set(value As Double)
            horizontalCursorPoint1 = value
        End Set
    End Property

    Public Property CursorHorizontalPoint2() As Double Implements IGraphSettings.CursorHorizontalPoint2
        Get
            Return horizontalCursorPoint2
        End Get
        Set(value As Double)
            horizontalCursorPoint2 = value
        End Set
    End Property

    Public Property CursorVerticalPoint1() As Double Implements IGraphSettings.CursorVerticalPoint1
        Get
            Return verticalCursorPoint1
        End Get
        Set(value As Double)
            verticalCursorPoint1 = value
        End Set
    End Property

    Public Property CursorVerticalPoint2() As Double Implements IGraphSettings.CursorVerticalPoint2
        Get
            Return verticalCursorPoint2
        End Get
        Set(value As Double)
            verticalCursorPoint2 = value
        End Set
    End Property

    Public Property CursorHorizontalPercentPoint1() As Double Implements IGraphSettings.CursorHorizontalPercentPoint1
        Get
            Return horizontalCursorPercentPoint1
        End Get
        Set(value As Double)
            horizontalCursorPercentPoint1 = value
        End Set
    End Property

    Public Property CursorHorizontalPercentPoint2() As Double Implements IGraphSettings.CursorHorizontalPercentPoint2
        Get
            Return horizontalCursorPercentPoint2
        End Get
        Set(value As Double)
            horizontalCursorPercentPoint2 = value
        End Set
    End Property

    Public Property CursorVerticalPercentPoint1() As Double Implements IGraphSettings.CursorVerticalPercentPoint1
        Get
            Return verticalCursorPercentPoint1
        End Get
        Set(value As Double)
            verticalCursorPercentPoint1 = value
        End Set
    End Property

    Public Property CursorVerticalPercentPoint2() As Double Implements IGraphSettings.CursorVerticalPercentPoint2
        Get
            Return verticalCursorPercentPoint2
        End Get
        Set(value As Double)
            verticalCursorPercentPoint2 = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given; nothing in this class derives it from the two horizontal points. A caller
    ''' that moves a point keeps this value in step itself.
    ''' </summary>
    Public Property HorizontalDifference() As Double Implements IGraphSettings.HorizontalDifference
        Get
            Return cursorHorizontalDifference
        End Get
        Set(value As Double)
            cursorHorizontalDifference = value
        End Set
    End Property

    ''' <summary>
    ''' Same as HorizontalDifference, for the two vertical points.
    ''' </summary>
    Public Property VerticalDifference() As Double Implements IGraphSettings.VerticalDifference
        Get
            Return cursorVerticalDifference
        End Get
        Set(value As Double)
            cursorVerticalDifference = value
        End Set
    End Property

    Public Property ShowCursor() As Boolean Implements IGraphSettings.ShowCursor
        Get
            Return showCursorTrue
        End Get
        Set(value As Boolean)
            showCursorTrue = value
        End Set
    End Property

    ''' <summary>
    ''' Only this property reads or writes the flag. Neither load nor LoadDefaultSettings resets it.
    ''' </summary>
    Public Property IsStoreSettingsCalled() As Boolean Implements IGraphSettings.IsStoreSettingsCalled
        Get
            Return isStoreSettingsCalledValue
        End Get
        Set(value As Boolean)
            isStoreSettingsCalledValue = value
        End Set
    End Property

    ''' <summary>
    ''' This loads the graph settings from the xml tag.
    ''' </summary>
    ''' <param name="xmlElement">XML tag from which settings are read.</param>
    Public Sub LoadSetting(ByVal xmlElement As AnsurTypeLib.IXmlElement) Implements IGraphSettings.LoadSetting
        ' Reads settings into the current state without calling LoadDefaultSettings first. Any tag
        ' absent from the element keeps the value the object already had, unlike Load.
        Try
            ' Any other tag name leaves every field unchanged, and no error is raised.
            If xmlElement.tagName = "GraphSettings" Then
                Dim value As Boolean
                Dim floatvalue As Single

                ' An element with no children runs the loop zero times and changes nothing.
                For iSub As Long = 0 To xmlElement.childNodes.length - 1
                    Dim subnode As AnsurTypeLib.IXmlElement = xmlElement.childNodes.item(iSub)
                    ' Case-sensitive, exact match: "True" gives True, while "true", "1" or an
                    ' empty text all give False.
                    value = subnode.Text = "True"
                    ' Val reads a leading number with a period as the decimal point and stops at
                    ' the first other character: "12.5abc" gives 12.5, and "abc" gives 0. The
                    ' result is narrowed to Single before it is stored in a Double, so 0.1 comes
                    ' back as about 0.10000000149.
                    floatvalue = Val(subnode.Text)
                    ' Both value and floatvalue are computed for every child, and the tag picks
                    ' which one is used. Unknown tags are skipped. A repeated tag lets the last
                    ' occurrence win.
                    Select Case subnode.tagName
                        Case "AutoScaleX"
                            autoScaleXTrue = value
                        Case "XMin"
                            axisXMin = floatvalue
                        Case "XMax"
                            axisXMax = floatvalue
                        Case "AutoScaleY"
                            autoScaleYTrue = value
                        Case "YMin"
                            axisYMin = floatvalue
                        Case "YMax"
                            axisYMax = floatvalue
                        Case "ShowDetectLevel"
                            showDetectLevelTrue = value
                        Case "ShowLimits"
                            showLimitsTrue = value
                        Case "ShowMax"
                            showMaxTrue = value
                        Case "ShowMin"
                            showMinTrue = value
                        Case "ShowLeakRate"
                            showLeakRateTrue = value
                        Case "ShowVolumeLost"
                            showVolumeLostTrue = value
                        Case "ShowStack"
                            showStackTrue = value
                        Case "ShowCursor"
                            showCursorTrue = value
                        Case "HorizontalPoint1"
                            horizontalCursorPoint1 = floatvalue
                        Case "HorizontalPoint2"
                            horizontalCursorPoint2 = floatvalue
                        Case "HorizontalPercentPoint1"
                            horizontalCursorPercentPoint1 = floatvalue
                        Case "HorizontalPercentPoint2"
                            horizontalCursorPercentPoint2 = floatvalue
                        Case "HorizontalDifference"
                            cursorHorizontalDifference = floatvalue
                        Case "VerticalPoint1"
                            verticalCursorPoint1 = floatvalue
                        Case "VerticalPoint2"
                            verticalCursorPoint2 = floatvalue
                        Case "VerticalPercentPoint1"
                            verticalCursorPercentPoint1 = floatvalue
                        Case "VerticalPercentPoint2"
                            verticalCursorPercentPoint2 = floatvalue
                        Case "VerticalDifference"
                            cursorVerticalDifference = floatvalue

                    End Select
                Next
            End If

        Catch gasFlowAnalyzerException As Common.GasFlowAnalyzerException
            ' Each catch logs only the stack trace text, not the exception message. The bare Throw
            ' rethrows the same exception with its original stack. All three branches behave the
            ' same way.
            LogError("Exception when saving the template.", gasFlowAnalyzerException.StackTrace)
            Throw
        Catch comException As COMException
            LogError("Exception when saving the template.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This gets all the graph settings in the form of xml tags.
    ''' </summary>
    ''' <param name="xmlDocument">XML document to which settings are made as xml child elements.</param>
    Public Function Save(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement Implements IGraphSettings.Save
        Dim xmlElementHeader As AnsurTypeLib.IXmlElement
        Try
            ' The new element is created through the document but not attached to it here. The
            ' caller decides where the returned element goes.
            xmlElementHeader = xmlDocument.createElement("GraphSettings")
            ' If createElement gives Nothing, no tags are written and Nothing is returned.
            If xmlElementHeader IsNot Nothing Then
                ' Written only when False, because True is the default. After Load resets to
                ' defaults, a missing AutoScaleX tag gives True again, so the round trip keeps the
                ' value.
                If autoScaleXTrue = False Then
                    xmlElementHeader.AppendTextElement("AutoScaleX", "False")
                End If

                If autoScaleYTrue = False Then
                    xmlElementHeader.AppendTextElement("AutoScaleY", "False")
                End If

                ' The reverse of the flags above: the default is False, so the tag is written only
                ' when True.
                If showDetectLevelTrue = True Then
                    xmlElementHeader.AppendTextElement("ShowDetectLevel", "True")
                End If

                If showLimitsTrue = True Then
                    xmlElementHeader.AppendTextElement("ShowLimits", "True")
                End If

                ' ShowMax and ShowMin default to True, so they are written only when False.
                If showMaxTrue = False Then
                    xmlElementHeader.AppendTextElement("ShowMax", "False")
                End If

                If showMinTrue = False Then
                    xmlElementHeader.AppendTextElement("ShowMin", "False")
                End If

                ' These three flags are written in both states, so their tags are always present
                ' in the output.
                If showLeakRateTrue = False Then
                    xmlElementHeader.AppendTextElement("ShowLeakRate", "False")
                Else
                    xmlElementHeader.AppendTextElement("ShowLeakRate", "True")
                End If

                If showStackTrue = False Then
                    xmlElementHeader.AppendTextElement("ShowStack", "False")
                Else
                    xmlElementHeader.AppendTextElement("ShowStack", "True")
                End If

                If showVolumeLostTrue = False Then
                    xmlElementHeader.AppendTextElement("ShowVolumeLost", "False")
                Else
                    xmlElementHeader.AppendTextElement("ShowVolumeLost", "True")
                End If

                ' ToString formats with the current culture, while Val on load treats only a
                ' period as the decimal point.
                xmlElementHeader.AppendTextElement("XMin", axisXMin.ToString())
                xmlElementHeader.AppendTextElement("XMax", axisXMax.ToString())
                xmlElementHeader.AppendTextElement("YMin", axisYMin.ToString())
                xmlElementHeader.AppendTextElement("YMax", axisYMax.ToString())

                ' The cursor tags are written only while the cursor is shown. Otherwise Load
                ' leaves every cursor value at 0.0 and ShowCursor at False.
                If showCursorTrue = True Then
                    xmlElementHeader.AppendTextElement("ShowCursor", "True")
                    xmlElementHeader.AppendTextElement("HorizontalPoint1", horizontalCursorPoint1.ToString())
                    xmlElementHeader.AppendTextElement("HorizontalPoint2", horizontalCursorPoint2.ToString())
                    xmlElementHeader.AppendTextElement("HorizontalPercentPoint1", horizontalCursorPercentPoint1.ToString())
                    xmlElementHeader.AppendTextElement("HorizontalPercentPoint2", horizontalCursorPercentPoint2.ToString())
                    xmlElementHeader.AppendTextElement("HorizontalDifference", cursorHorizontalDifference.ToString())
                    xmlElementHeader.AppendTextElement("VerticalPoint1", verticalCursorPoint1.ToString())
                    xmlElementHeader.AppendTextElement("VerticalPoint2", verticalCursorPoint2.ToString())
                    xmlElementHeader.AppendTextElement("VerticalPercentPoint1", verticalCursorPercentPoint1.ToString())
                    xmlElementHeader.AppendTextElement("VerticalPercentPoint2", verticalCursorPercentPoint2.ToString())
                    xmlElementHeader.AppendTextElement("VerticalDifference", cursorVerticalDifference.ToString())
                End If
            End If

            ' On success this is the filled element, or Nothing when createElement returned
            ' Nothing.
            Return xmlElementHeader

        Catch gasFlowAnalyzerException As Common.GasFlowAnalyzerException
            ' Same log-and-rethrow pattern as LoadSetting, so the caller still sees the original
            ' exception.
            LogError("Exception when saving the template.", gasFlowAnalyzerException.StackTrace)
            Throw
        Catch comException As COMException
            LogError("Exception when saving the template.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try
    End Function
#End Region

#Region "Load Graph Settings..."
    ''' <summary>
    ''' This loads all the graph settings at once
    ''' </summary>
    Private Sub LoadGraphSettings(ByVal ixeIn As AnsurTypeLib.IXmlElement) Implements IGraphSettings.Load
        ' Private, but it implements IGraphSettings.Load, so callers reach it only through the
        ' interface.
        Try
            ' Resetting first makes missing tags mean "default", which matches what Save leaves
            ' out. For example, an element holding only ShowStack=True loads with ShowStack True,
            ' AutoScaleX True, ShowMax True and all limits 0.0. A tag name other than
            ' GraphSettings also leaves pure defaults rather than the previous state.
            LoadDefaultSettings()
            If ixeIn.tagName = "GraphSettings" Then
                Dim value As Boolean
                Dim floatvalue As Single

                ' Apart from the Integer index, the parsing matches LoadSetting: an exact "True"
                ' match for flags, and Val narrowed to Single for numbers.
                For iSub As Integer = 0 To ixeIn.childNodes.length - 1
                    Dim subnode As AnsurTypeLib.IXmlElement = ixeIn.childNodes.item(iSub)
                    value = subnode.Text = "True"
                    floatvalue = Val(subnode.Text)

                    Select Case subnode.tagName
                        Case "AutoScaleX"
                            ' Goes through the AutoScaleX setter, which stores into autoScaleXTrue
                            ' just as the other cases store directly into their fields.
                            AutoScaleX = value
                        Case "XMin"
                            axisXMin = floatvalue
                        Case "XMax"
                            axisXMax = floatvalue
                        Case "AutoScaleY"
                            autoScaleYTrue = value
                        Case "YMin"
                            axisYMin = floatvalue
                        Case "YMax"
                            axisYMax = floatvalue
                        Case "ShowDetectLevel"
                            showDetectLevelTrue = value
                        Case "ShowLimits"
                            showLimitsTrue = value
                        Case "ShowMax"
                            showMaxTrue = value
                        Case "ShowMin"
                            showMinTrue = value
                        Case "ShowLeakRate"
                            showLeakRateTrue = value
                        Case "ShowVolumeLost"
                            showVolumeLostTrue = value
                        Case "ShowStack"
                            showStackTrue = value
                        Case "ShowCursor"
                            showCursorTrue = value
                        Case "HorizontalPoint1"
                            horizontalCursorPoint1 = floatvalue
                        Case "HorizontalPoint2"
                            horizontalCursorPoint2 = floatvalue
                        Case "HorizontalPercentPoint1"
                            horizontalCursorPercentPoint1 = floatvalue
                        Case "HorizontalPercentPoint2"
                            horizontalCursorPercentPoint2 = floatvalue
                        Case "HorizontalDifference"
                            cursorHorizontalDifference = floatvalue
                        Case "VerticalPoint1"
                            verticalCursorPoint1 = floatvalue
                        Case "VerticalPoint2"
                            verticalCursorPoint2 = floatvalue
                        Case "VerticalPercentPoint1"
                            verticalCursorPercentPoint1 = floatvalue
                        Case "VerticalPercentPoint2"
                            verticalCursorPercentPoint2 = floatvalue
                        Case "VerticalDifference"
                            cursorVerticalDifference = floatvalue
                    End Select
                Next
            End If
        Catch gasFlowAnalyzerException As Common.GasFlowAnalyzerException
            ' Logs the stack trace and rethrows unchanged. Because the defaults were already
            ' applied, an exception partway through leaves defaults plus the tags read so far.
            LogError("Exception when loading XML file.", gasFlowAnalyzerException.StackTrace)
            Throw
        Catch comException As COMException
            LogError("Exception when loading XML file.", comException.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        End Try
    End Sub
#End Region

#Region "Error Handling"

    ''' <summary>
    ''' This logs the error in the specified log file
    ''' </summary>
    ''' <param name="text">text to be logged in log file</param>
    ''' <param name="exception">stack trace of error</param>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            ' The message is the text, then the current time in the current culture with no
            ' separator, then the stack trace. In Visual Basic the "\n" is a literal backslash and
            ' n, not a line break.
            Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exception, Common.EnumMessageType.ErrorMessage)
        Catch ex As Exception
            ' A failure while logging is rethrown unchanged, so it replaces the exception the
            ' caller was logging.
            Throw
        End Try
    End Sub

#End Region

#Region "New Implementation for cursor"

    ''' <summary>
    ''' This is the constructor of the graph class
    ''' </summary>
    Public Sub New()
        ' Starting from defaults makes a new object match what Load produces from an empty
        ' GraphSettings element.
        LoadDefaultSettings()
    End Sub

    ''' <summary>
    ''' Resets every field that the XML methods handle, plus ShowAvg. It does not touch
    ''' IsStoreSettingsCalled, ShowPreviousData, the cached lists, High, Low, the TstResultView
    ''' values or the drawing positions.
    ''' </summary>
    Public Sub LoadDefaultSettings()
        ' Auto-scaling and the max and min markers start on, and the other overlays start off.
        ' Save uses these same values to decide which flags it can leave out.
        autoScaleXTrue = True
        autoScaleYTrue = True
        showMaxTrue = True
        showMinTrue = True
        showAvgTrue = True
        showDetectLevelTrue = False
        showLimitsTrue = False
        showStackTrue = False
        showLeakRateTrue = False
        showVolumeLostTrue = False
        ' All limits start at 0.0, together with auto-scaling on for both axes.
        axisXMin = 0.0
        axisXMax = 0.0
        axisYMin = 0.0
        axisYMax = 0.0
        showCursorTrue = False

        ' Cursor values all start at 0.0, matching what Load leaves when the saved XML had the
        ' cursor hidden.
        horizontalCursorPoint1 = 0.0
        horizontalCursorPoint2 = 0.0
        cursorHorizontalDifference = 0.0

        verticalCursorPoint1 = 0.0
        verticalCursorPoint2 = 0.0
        cursorVerticalDifference = 0.0

        horizontalCursorPercentPoint1 = 0.0
        horizontalCursorPercentPoint2 = 0.0

        verticalCursorPercentPoint1 = 0.0
        verticalCursorPercentPoint2 = 0.0
    End Sub
#End Region

    ''' <summary>
    ''' Runtime values with no part in the XML and no reset in LoadDefaultSettings. Each starts at
    ''' 0.0 and changes only through its property.
    ''' </summary>
    Private currentMaxYValue As Double
    Private currentMaxXValue As Double
    Private TstResultViewMaxXValue As Double
    Private TstResultViewMinXValue As Double
    Private TstResultViewMaxYValue As Double
    Private TstResultViewMinYValue As Double

    Private TstResultViewHighValue As Double
    Private TstResultViewLowValue As Double

    Private previousXAxisTimeValuie As Double
    Private lastdrawnValueValue As Double

    ''' <summary>
    ''' High reads and writes currentMaxXValue.
    ''' </summary>
    Public Property High() As Double Implements IGraphSettings.High
        Get
            Return currentMaxXValue
        End Get
        Set(ByVal value As Double)
            currentMaxXValue = value
        End Set
    End Property

    ''' <summary>
    ''' Low reads and writes currentMaxYValue. Nothing here relates it to High or checks their
    ''' order.
    ''' </summary>
    Public Property Low() As Double Implements IGraphSettings.Low
        Get
            Return currentMaxYValue
        End Get
        Set(ByVal value As Double)
            currentMaxYValue = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only; LoadDefaultSettings and the XML methods leave it alone.
    ''' </summary>
    Public Property ShowPreviousData() As Boolean Implements IGraphSettings.ShowPreviousData
        Get
            Return showPreviousDataValue
        End Get
        Set(ByVal value As Boolean)
            showPreviousDataValue = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists stay Nothing until a caller assigns one, because this class never creates them.
    ''' </summary>
    Private cachedDataXValue, cachedDataYValue As List(Of Single)

    ''' <summary>
    ''' The setter keeps the caller's list reference rather than a copy, so later changes the caller
    ''' makes to that list show through this property.
    ''' </summary>
    Public Property CahedDataX() As List(Of Single) Implements IGraphSettings.CahedDataX
        Get
            Return cachedDataXValue
        End Get
        Set(ByVal value As List(Of Single))
            cachedDataXValue = value
        End Set
    End Property

    ''' <summary>
    ''' Same reference behaviour as CahedDataX; nothing here keeps the X and Y lists the same
    ''' length.
    ''' </summary>
    Public Property CahedDataY() As List(Of Single) Implements IGraphSettings.CahedDataY
        Get
            Return cachedDataYValue
        End Get
        Set(ByVal value As List(Of Single))
            cachedDataYValue = value
        End Set
    End Property
    ''' <summary>
    ''' The TstResultView properties are plain stored doubles that no method in this class reads or
    ''' resets.
    ''' </summary>
    Public Property TstResultViewHigh() As Double Implements IGraphSettings.TstResultViewHigh
        Get
            Return TstResultViewHighValue
        End Get
        Set(ByVal value As Double)
            TstResultViewHighValue = value
        End Set
    End Property
    Public Property TstResultViewLow() As Double Implements IGraphSettings.TstResultViewLow
        Get
            Return TstResultViewLowValue
        End Get
        Set(ByVal value As Double)
            TstResultViewLowValue = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from MinX, MaxX, MinY and MaxY, so changing one group never changes the other.
    ''' </summary>
    Public Property TstResultViewMaxX() As Double Implements IGraphSettings.TstResultViewMaxX
        Get
            Return TstResultViewMaxXValue
        End Get
        Set(ByVal value As Double)
            TstResultViewMaxXValue = value
        End Set
    End Property
    Public Property TstResultViewMaxY() As Double Implements IGraphSettings.TstResultViewMaxY
        Get
            Return TstResultViewMaxYValue
        End Get
        Set(ByVal value As Double)
            TstResultViewMaxYValue = value
        End Set
    End Property
    Public Property TstResultViewMinX() As Double Implements IGraphSettings.TstResultViewMinX
        Get
            Return TstResultViewMinXValue
        End Get
        Set(ByVal value As Double)
            TstResultViewMinXValue = value
        End Set
    End Property
    Public Property TstResultViewMinY() As Double Implements IGraphSettings.TstResultViewMinY
        Get
            Return TstResultViewMinYValue
        End Get
        Set(ByVal value As Double)
            TstResultViewMinYValue = value
        End Set
    End Property
    ''' <summary>
    ''' Held in previousXAxisTimeValuie, starting at 0.0, with no reset and no persistence.
    ''' </summary>
    Public Property PreviousXAxisTime() As Double Implements IGraphSettings.PreviousXAxisTime
        Get
            Return previousXAxisTimeValuie
        End Get
        Set(ByVal value As Double)
            previousXAxisTimeValuie = value
        End Set
    End Property
    ''' <summary>
    ''' Held in lastdrawnValueValue, starting at 0.0; like the other runtime values, it is set only
    ''' through this property.
    ''' </summary>
    Public Property LastDrawnValue() As Double Implements IGraphSettings.LastDrawnValue
        Get
            Return lastdrawnValueValue
        End Get
        Set(ByVal value As Double)
            lastdrawnValueValue = value
        End Set
    End Property

End Class
