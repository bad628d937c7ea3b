' Keeps a keyed, ordered set of trend recordings and runs their creation, saving to XML, loading
' from XML and report printing. AddNew builds each BETrendData from a parameter list and stores it
' under the item's own key, unless the Locked flag is set. Load discards the current set, rebuilds
' it from a "Trends" element and clears Locked. Save and PrintReport walk the set in insertion
' order and hand each item to its own Save or PrintTrend. Errors in these methods are logged
' through LogError and then rethrown as they are.
Option Explicit On
Imports AnsurTypeLib
Imports Common
Public Class BETrendCollection



#Region "Class Variables "

    ''' <summary>
    ''' A VB Collection indexes from 1 and needs unique keys, so a repeated key in AddNew or Load
    ''' makes Add throw.
    ''' </summary>
    Private trends As New Collection

    ''' <summary>
    ''' When True, AddNew returns Nothing and adds nothing. Load resets it to False. Remove and
    ''' Clear do not check it.
    ''' </summary>
    Private lockedValue As Boolean

    'Summary of ParameterList
    Private cplParamList As BEParameterList
    'common object to acces the translate
    Private commonObject As New Common.PlugInConstants()
#End Region

#Region "class properties"
    Public Property Locked() As Boolean
        Get
            Return Me.lockedValue
        End Get
        Set(ByVal value As Boolean)
            Me.lockedValue = value
        End Set
    End Property


    Public ReadOnly Property Count() As Long
        Get
            Return trends.Count
        End Get
    End Property

    ''' <summary>
    ''' sKey can be a string key or a 1-based integer position, as with any VB Collection. A key
    ''' that is not present throws instead of returning Nothing.
    ''' </summary>
    Default ReadOnly Property Item(ByVal sKey As Object) As BETrendData
        Get
            Return CType(trends.Item(sKey), BETrendData)
        End Get
    End Property

    Public ReadOnly Property LastItem() As BETrendData
        Get
            With Me.trends
                If Me.trends.Count > 0 Then
                    ' Positions start at 1, so .Count is the position of the last item added. For
                    ' example, with three trends this reads Item(3).
                    Return CType(.Item(.Count), BETrendData)
                Else
                    Return Nothing
                End If
            End With
        End Get
    End Property

#End Region

    Public Sub Remove(ByVal vKey As Object)



        ' The Count check only skips an empty collection. An unknown key in a non-empty collection
        ' still throws.
        If trends.Count > 0 Then
            trends.Remove(vKey)

        End If
    End Sub

    Public Sub Initialize(ByVal cpl As BEParameterList)
        cplParamList = cpl
    End Sub

    Public Function AddNew(ByVal sKey As String, ByVal cplParList As BEParameterList) As BETrendData
        Try
            If Me.Locked = False Then
                Dim data As New BETrendData
                data.Initialize(sKey, cplParList)
                ' data.Key is the sKey passed to Initialize, so the new item can later be fetched
                ' with Item(sKey).
                trends.Add(data, data.Key)
                Return data
            End If
            Return Nothing
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    ' clears the available collection of trend data.
    Public Sub Clear()
        ' This swaps in a new empty collection. Locked and the stored parameter list keep their
        ' values.
        trends = New Collection
    End Sub

    'UPGRADE_NOTE: IXMLDOMElement was upgraded to IXmlElement. 
    Public Function Save(ByVal ixdOwner As IXmlDocument) As IXmlElement

        Dim ixeCur, ixeRoot As IXmlElement
        Dim itmCur, itmCur2 As BETrendData
        Dim ixeElem As IXmlElement
        Try

            'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            If trends.Count Then

                ixeRoot = ixdOwner.createElement("Trends")
                ixeRoot.AppendTextElement("TrendCount", CStr(trends.Count))
                For Each itmCur In trends
                    ixeElem = itmCur.Save(ixdOwner)
                    If Not ixeElem Is Nothing Then
                        ixeRoot.appendChild(ixeElem)

                        'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                    End If
                Next itmCur
                Save = ixeRoot
            End If

            'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            If trends.Count Then

                ' This is the element the method returns. BETrendData.Save gives Nothing for a
                ' trend with no parameters, so such trends add no child here.
                ixeCur = ixdOwner.createElement("Trends")
                If ixeCur Is Nothing Then
                    Throw New GasFlowAnalyzerException("Invalid XML tag present.")
                End If

                For Each itmCur2 In trends
                    ixeElem = itmCur2.Save(ixdOwner)
                    If Not ixeElem Is Nothing Then
                        ixeCur.appendChild(ixeElem)

                        'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                    End If
                Next itmCur2

                Return ixeCur
            End If
            ' An empty collection returns Nothing instead of an empty "Trends" element.
            Return Nothing
        Catch ex1 As GasFlowAnalyzerException
            LogError("Exception when saving the template.", ex1.StackTrace)
            Throw
        Catch ex2 As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", ex2.StackTrace)
            Throw
        Catch ex1 As Exception
            LogError("Exception when saving the template.", ex1.StackTrace)
            Throw
        End Try
    End Function


    'UPGRADE_NOTE: IXMLDOMElement was upgraded to IXmlElement. 
    Public Sub Load(ByVal ixeIn As IXmlElement, ByVal cplParList As Object, ByVal limitObject As ILimit)

        Dim iCtr As Integer
        Dim dTrendData As BETrendData
        Dim ixnlList As IXmlNodeList


        Try
            ' Any other root tag is rejected before the current set is touched, so the existing
            ' trends survive a wrong element.
            If ixeIn.tagName <> "Trends" Then
                Throw New GasFlowAnalyzerException("Invalid XML tag present.")
            End If

            ' The old set is dropped before parsing. If an item fails partway through, only the
            ' trends read up to that point remain.
            trends = New Collection
            lockedValue = False

            ixnlList = ixeIn.getElementsByTagName("Trend")

            For iCtr = 0 To CInt(ixnlList.length - 1)

                'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                dTrendData = New BETrendData
                ' BETrendData.Load reads only elements tagged "Trend". It takes its sample count
                ' from the first parameter it built, so cplParList must be a BEParameterList with
                ' at least one trend-type parameter.
                dTrendData.Load(CType(ixnlList.item(iCtr), IXmlElement), CType(cplParList, BEParameterList), limitObject)

                ' The key comes from the element's Key attribute, so two "Trend" elements with the
                ' same key make Add throw.
                trends.Add(dTrendData, dTrendData.Key)
            Next iCtr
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

    'UPGRADE_NOTE: IAnsurReport was upgraded to IAnsurReport. 
    Public Sub PrintReport(ByVal ansurReportObject As IAnsurReport)
        Dim bnpRow As BETrendData
        Dim trendPrint As TrendPrinter
        Dim iReportInterface As IAnsurReport2

        Try
            If trends.Count Then
                trendPrint = New TrendPrinter
                'Code to print all test parameters at current page position. This is here only.

                iReportInterface = ansurReportObject
                With iReportInterface
                    ' The heading is placed at the report's current X and Y position, before any
                    ' trend output.
                    .TextBox(Translate("20870::Trend waveforms"), .CurrentX, .CurrentY, 100, 100, True, False, True)
                End With

                ' Each trend prints only those of its parameters whose PrintOnReport is set, all
                ' through one shared TrendPrinter.
                For Each bnpRow In trends
                    'UPGRADE_NOTE: DoEvents was removed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                    bnpRow.PrintTrend(trendPrint, ansurReportObject)
                Next
                trendPrint = Nothing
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

    ''' <summary>
    ''' Responsible for logging errors that occur in the module and reports.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <remarks></remarks>
    Public Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            ' VB does not treat "\n" as an escape sequence. The logged message is therefore the
            ' text, then the current time with no separator, then a literal backslash-n, then the
            ' stack trace.
            Common.LogClass.LogMessages(Me, text & DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & "\n " & exception, EnumMessageType.exceptionMessage)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            ' Callers run LogError inside their own Catch blocks. If logging fails, this exception
            ' reaches the caller in place of the one being logged.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Translate the input text.
    ''' </summary>
    ''' <param name="text">Input text.</param>
    ''' <returns>Translated string.</returns>
    ''' <remarks></remarks>
    Public Function Translate(ByVal text As String) As String
        Try
            If Not commonObject Is Nothing Then
                ' The lookup uses the "VTPlus" language set. Callers pass their id-prefixed text
                ' unchanged, as PrintReport does for its heading.
                Return Me.commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function
End Class
