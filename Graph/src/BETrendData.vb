Option Explicit On
Imports Common
Imports AnsurTypeLib
Imports System.Globalization
''' <summary>
''' One trend recording. It holds the key, start time, sample interval and sample count, plus one
''' BETrendParameter for each trend-type parameter.
''' </summary>
Public Class BETrendData
    Implements IGraphDataParent

#Region "Class Variables "
    ''' <summary>
    ''' Raised once at the end of each CreateSample call.
    ''' </summary>
    Public Event AddSample()
    Private CommonClass As PlugInConstants

    Public parameterCollection As Collection 'collecton of BETrendParameters 

    Private KeyValue, KeyRecord As String
    Private startTimeValue As Integer
    Private intervals As Long
    Public isActiveTrue, isRecordActiveTrue As Boolean


    Private sampleCountValue As Integer
    Private titleValue As String
    Private commentValue As String
    ''' <summary>
    ''' Shared, so one value is seen by every trend instance.
    ''' </summary>
    Private Shared limitsAppliedValue As String
    'Gets set to true if a new trend file is loaded.
    Private bpmHasChangedTrue As Boolean
    'Stores the status of the check box selected.
    Private noOfBreathSelected As Boolean
    Private startTrendPcTimeValue As String
    ' to calculate the yValue,the maximum and minimum yValues are Storad in this variable

    Private rMinDraw, rMaxDraw As Double

#End Region
    Public Sub New()
        Try
            parameterCollection = New Collection
            CommonClass = New PlugInConstants
        Catch ex As Exception
            Throw
        End Try
    End Sub
#Region "class properties"
    Public Shared Property LimitsApplied() As String
        Get
            Return BETrendData.limitsAppliedValue
        End Get
        Set(ByVal value As String)
            BETrendData.limitsAppliedValue = value
        End Set
    End Property

    Public Property BpmHasChanged() As Boolean
        Get
            Return Me.bpmHasChangedTrue
        End Get
        Set(ByVal value As Boolean)
            bpmHasChangedTrue = value
        End Set
    End Property


    Public WriteOnly Property _Comment() As String
        Set(ByVal value As String)
            commentValue = value
        End Set
    End Property

    Public ReadOnly Property Comment() As String Implements IGraphDataParent.Comment
        Get
            Return commentValue
        End Get
    End Property

    Default Public ReadOnly Property Parameter(ByVal vKey As Object) As BETrendParameter
        Get
            Return CType(parameterCollection(vKey), BETrendParameter)
        End Get
    End Property

    ''' <summary>
    ''' The position is 1-based, as in the underlying Collection.
    ''' </summary>
    ReadOnly Property Index(ByVal iIndex As Integer) As BETrendParameter
        Get
            Return CType(parameterCollection(iIndex), BETrendParameter)
        End Get
    End Property

    Public Property Key() As String Implements IGraphDataParent.Key
        Get
            Return KeyValue
        End Get
        Set(ByVal Value As String)
            KeyValue = Value
        End Set
    End Property

    Private ReadOnly Property KEY_RECORD() As String Implements IGraphDataParent.KeyRecord
        Get
            Return KeyRecord
        End Get
    End Property

    ReadOnly Property ParentType() As GraphType Implements IGraphDataParent.ParentType
        Get
            Return GraphType.TrendGraph
        End Get
    End Property

    ReadOnly Property Title() As String Implements IGraphDataParent.Title
        Get
            Return titleValue
        End Get
    End Property


    Public WriteOnly Property _Title() As Object
        Set(ByVal Value As Object)
            titleValue = CStr(Value)
        End Set
    End Property

    Public ReadOnly Property Title_Prefixed() As String
        Get
            Return "[" & Me.CommonClass.LanguageSet.Translate("VTPlus", "20830::Trend") & ": " & titleValue & "]"
        End Get
    End Property

    ''' <summary>
    ''' This counts samples taken, not parameters. ItemCount gives the number of parameters.
    ''' </summary>
    ReadOnly Property Count() As Long
        Get
            Return sampleCountValue
        End Get
    End Property

    ReadOnly Property ItemCount() As Integer
        Get
            With parameterCollection
                Return .Count
            End With
        End Get
    End Property

    ReadOnly Property IsActive() As Boolean
        Get
            Return isActiveTrue
        End Get
    End Property

    ReadOnly Property StartTime() As Integer
        Get
            Return startTimeValue
        End Get
    End Property

    ReadOnly Property EndTime() As Integer
        Get
            ' Example: start 10, 5 samples, interval 2 gives 10 + 5 * 2 = 20. The Long result must
            ' fit in an Integer, or the conversion throws.
            Return StartTime + (sampleCountValue * intervals)
        End Get
    End Property

    ReadOnly Property Interval() As Integer
        Get
            ' Throws if the stored Long interval is outside the Integer range.
            Return CInt(intervals)
        End Get
    End Property

    Public Property StartTrendPcTime() As Object
        Get
            Return startTrendPcTimeValue
        End Get
        Set(ByVal Value As Object)
            startTrendPcTimeValue = CStr(Value)
        End Set

    End Property
    ''' <summary>
    ''' Handles the setting and getting the status of the breath check box.
    ''' </summary>
    ''' <value>Value of the breath select property.</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BreathSelected() As Boolean
        Get
            ' Reading this property also writes the shared TrendPipeline.BrDetect, so the last
            ' instance read or written sets it for all.
            TrendPipeline.BrDetect = noOfBreathSelected
            Return noOfBreathSelected
        End Get
        Set(ByVal value As Boolean)
            noOfBreathSelected = value
            TrendPipeline.BrDetect = noOfBreathSelected
        End Set
    End Property

#End Region

#Region "class functions"

    ''  Used to reset the start time component of the trend data in case of screen clear for long duration trends
    Public Sub SetNewStartTime(ByVal iSeconds As Integer)
        ' Only the start moves. The sample count and interval stay, so EndTime shifts by the same
        ' amount.
        startTimeValue = iSeconds

    End Sub

    ''  Starts the Trend Acquisiton 
    Public Sub StartTrend()
        ' The range restarts at zero, so it always contains zero. Example: values from 5 to 8 give
        ' a minimum of 0 and a maximum of 8.
        rMaxDraw = 0
        rMinDraw = 0
        isActiveTrue = True
        ' The flag is shared, so the last StartTrend or StopTrend call on any trend decides its
        ' value.
        PlugInConstants.bnewTrend = True

    End Sub

    ''  Stops the Trend Acquisition 
    Public Sub StopTrend()
        isActiveTrue = False
        PlugInConstants.bnewTrend = False

    End Sub
#End Region

    ' initializes the KeyValue and adds a trend parameter for each trend parameter of the parameter list
    Public Sub Initialize(ByVal sKey As String, ByVal cplParamList As BEParameterList)
        Try
            Dim param As BETrendParameter
            KeyValue = sKey

            Dim i As Integer
            Dim bePs As BEParameterDetails
            ' The parameter list is read by 1-based position, and only Trend-type parameters get
            ' an entry. Calling this again on a filled object throws on the duplicate keys.
            For i = 1 To cplParamList.Count

                bePs = cplParamList.Index(i)
                'Check if parameter is a trend parameter
                If bePs.ParameterType = BEParameterDetails.VTParameterType.Trend Then

                    ' Add Trend Objects 
                    param = New BETrendParameter
                    param.Initialize(Me, bePs)
                    parameterCollection.Add(param, param.Key)


                End If
            Next i
            bePs = Nothing
        Catch ex As Exception
            Throw
        End Try
    End Sub


    'initializes the Trend object with the Title , Interval and the StartTime which needs to draw 
    Public Sub StoreTrendData(ByVal sTitle As String, ByVal iInterval As Integer, ByVal iStartTime As Integer)
        Try
            titleValue = sTitle
            startTimeValue = iStartTime
            ' The interval is stored without a range check. Zero makes EndTime equal StartTime for
            ' any sample count.
            intervals = iInterval

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ' Returns the BETrendParameters objects one by one according to the parameterCollection count
    Function NewEnum() As System.Collections.IEnumerator

        Try
            ' The collection is a public field, so it is recreated here if it was set to Nothing.
            If parameterCollection Is Nothing Then
                parameterCollection = New Collection 'collecton of TrendParameters 
            End If

            Return CType(parameterCollection, IEnumerable).GetEnumerator



        Catch ex As Exception
            Throw
        End Try
    End Function

    ' Finds maximum and minimum values of the Trend object
    Public Sub CreateSample(ByVal ccsCalc As BECalculationSet, ByVal elapsedTime As Integer, Optional ByVal parameterUnitName As String = "")

        Try


            ' Measurement positions are 1-based. Each measurement key must exist in this trend's
            ' parameters, or the lookup throws. Entries that are Nothing are skipped.
            If ccsCalc.Count > 0 Then
                Dim i As Integer
                For i = 1 To ccsCalc.Count
                    Dim biParam As BEMeasurement = ccsCalc.Item(i)
                    If Not biParam Is Nothing Then
                        Dim btp As BETrendParameter = parameterCollection(biParam.Key)
                        ' One min/max pair covers all parameters of this trend, not each parameter
                        ' separately.
                        If CDbl(biParam.CurrentValue) >= rMaxDraw Then

                            rMaxDraw = CDbl(biParam.CurrentValue)

                        End If

                        If CDbl(biParam.CurrentValue) <= rMinDraw Then
                            rMinDraw = CDbl(biParam.CurrentValue)
                        End If

                        Dim isMemoriedCurve As Boolean
                        isMemoriedCurve = False
                        ' Marks the values as live samples rather than values loaded from a file.
                        btp.isMTRFileLoaded = isMemoriedCurve

                        btp.AddValue(CSng(biParam.MinValue), CSng(biParam.MaxValue), CSng(biParam.AvgValue), _
                        biParam.StackedValue, ccsCalc.Item(i).HighLimitValue, ccsCalc.Item(i).LowLimitValue, _
                        elapsedTime, biParam.Key, CDbl(biParam.rMinDrawValue), _
                        CDbl(biParam.rMaxDrawValue), CDbl(biParam.rAvgDrawValue), parameterUnitName)

                        biParam = Nothing


                    End If
                Next i
            End If

            ' The count rises once per call, even when the calculation set is empty.
            sampleCountValue = sampleCountValue + 1
            RaiseEvent AddSample()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Responsible for loading the data from xml file.
    ''' </summary>
    ''' <param name="trendElement">Object of the xml element.</param>
    ''' <param name="parameterList">List of parameters.</param>
    ''' <param name="limitObject">Object of the ILimit interface.</param>
    ''' <remarks></remarks>
    Friend Sub Load(ByVal trendElement As IXmlElement, ByVal parameterList As BEParameterList, ByVal limitObject As ILimit)
        Dim newElem As IXmlElement
        Dim parameterData As BETrendParameter
        Dim paramTag As String
        Dim ixnList As IXmlNodeList
        Dim t As IXmlElement
        Dim iCtr As Integer
        Try
            ' If tagname is Trend then read its attributes and pass on its child to parameter and title
            ' elements.
            If trendElement.tagName = "Trend" Then
                newElem = trendElement
                ' Entries are rebuilt from the current parameter list. Val turns a missing or
                ' non-numeric StartTime or Interval attribute into 0.
                Initialize(newElem.getAttribute("Key"), parameterList)
                startTimeValue = CInt(Val(newElem.getAttribute("StartTime")))
                intervals = CLng(Val(newElem.getAttribute("Interval")))
                'If tag name is TrendParameter then load its attributes.

                'UPGRADE_NOTE: IXMLDOMNodeList was upgraded to IXmlNodeList. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="CA1BC4A1-C1BF-4307-8046-B5A87FB4CA0A"'
                ixnList = trendElement.childNodes

            
                For iCtr = 0 To CInt(ixnList.length - 1)
                    'UPGRADE_NOTE: IXMLDOMElement was upgraded to IXmlElement. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A1408639-BAC1-4229-87D5-EAAB8EDE38A2"'
                    t = CType(ixnList.item(iCtr), IXmlElement)
                    Select Case t.tagName
                        Case "TrendParameter"
                            paramTag = CType(t, IXmlElement).getAttribute("Key")
                            ' A TrendParameter without a Key is skipped. A key that is not a trend
                            ' parameter in the current list makes the lookup throw.
                            If Not String.IsNullOrEmpty(paramTag) Then
                                parameterData = CType(parameterCollection.Item(paramTag), BETrendParameter)
                                ' The limit object is set before Load, so Load can use it.
                                parameterData.LimitObject = limitObject
                                parameterData.Load(t)
                            End If
                        Case "Title"
                            titleValue = t.Text
                        Case "Comment"
                            commentValue = t.Text
                    End Select
                Next iCtr
                ' The sample count is taken from the first parameter only. With no trend
                ' parameters, position 1 does not exist and this throws.
                parameterData = CType(parameterCollection.Item(1), BETrendParameter)
                sampleCountValue = parameterData.Count
                'Sets the value as True since a new trend file is being loaded.
                bpmHasChangedTrue = True ' bpm is being changed when the trend file is selected by user.
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading XML file.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Responsible for logging errors that occur in the module and reports.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <remarks></remarks>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exception, EnumMessageType.exceptionMessage)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    'UPGRADE_NOTE: IXMLDOMElement was upgraded to IXmlElement. 
    Friend Function Save(ByVal trendXmlElement As IXmlDocument) As IXmlElement
        Dim newElem As IXmlElement
        Dim parentElement As IXmlElement
        Dim paramData As BETrendParameter

        Try
            ' A trend without parameters is not written, and the collection's Save leaves it out.
            If parameterCollection.Count > 0 Then
                'Creates a new element Trend
                'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                parentElement = trendXmlElement.createElement("Trend")
                If parentElement Is Nothing Then
                    Throw New GasFlowAnalyzerException("Invalid XML tag present.")
                End If


                ' Adds attributes Key,StartTime and Interval
                With parentElement
                    .setAttribute("Key", KeyValue)
                    .setAttribute("StartTime", startTimeValue.ToString)
                    .setAttribute("Interval", intervals.ToString)

                    'Adds element Title
                    If Len(titleValue) Then .AppendTextElement("Title", titleValue)

                    'Adds element Comment
                    If Len(commentValue) Then .AppendTextElement("Comment", commentValue)

                    'For each parameter add its details which is saved in the parameter file.
                    For Each paramData In parameterCollection

                        'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                        newElem = paramData.Save(trendXmlElement)
                        If Not newElem Is Nothing Then
                            parentElement.appendChild(newElem)
                        End If

                        'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                    Next
                End With
                Save = parentElement
            Else
                Save = Nothing
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try
    End Function

    'UPGRADE_NOTE: IAnsurReport was upgraded to IAnsurReport. 
    Public Sub PrintTrend(ByRef trendPrint As TrendPrinter, ByRef ansurReport As IAnsurReport)
        Dim trendParam As BETrendParameter
        Try

            If parameterCollection.Count > 0 Then
                For Each trendParam In parameterCollection
                    If Not trendParam Is Nothing Then
                        If trendParam.PrintOnReport Then
                            ' EndTime is computed from the current sample count, and only
                            ' parameters marked PrintOnReport are printed.
                            trendParam.PrintParameter(trendPrint, titleValue, startTimeValue, EndTime, CInt(intervals), ansurReport)
                        End If
                    End If
                Next trendParam

            End If


        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try
    End Sub

End Class
