' Describes one measured parameter: its key, translated title, display unit, value format,
' waveform or trend type, a unit converter and default scale bounds. After construction,
' Initialize must be called to fill these in. The converter is chosen by substring tests on the
' key, while the scale bounds use exact key matches, and the converter is then initialized with
' the display unit. Title text comes from the language set of the plug-in constants object created
' in the constructor.
Imports System.Runtime.InteropServices
Imports System.Text

Public Class BEParameterDetails
    Public Enum VTParameterType
        Waveform = 0
        Trend = 1
    End Enum

#Region "Private declarations"

    Private msKey As String
    Private msTitleLID As String
    Private micoConverter As Common.IConverter
    Private meunDisplayUnit As String
    Private mtsbScaleBounds As Graph.TScaleBounds = New Graph.TScaleBounds
    Private msValueFormat As String
    Private msType As Integer
    Private commonObject As Common.PlugInConstants
#End Region

#Region "Public Members"
    Public ReadOnly Property Key() As String
        Get
            Key = msKey
        End Get
    End Property

    Public ReadOnly Property Converter() As Common.IConverter
        Get
            Converter = micoConverter
        End Get
    End Property

    Public ReadOnly Property Title(ByVal translateReq As Boolean) As String
        Get
            Title = Translate(msTitleLID)
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            ' Delegates to the parameterized overload, so both overloads return the same
            ' translated text.
            Title = Title(True)
        End Get
    End Property

    Public ReadOnly Property UnitString() As String
        Get
            UnitString = meunDisplayUnit
        End Get
    End Property
    Public ReadOnly Property ValueFormat() As String
        Get
            ValueFormat = msValueFormat
        End Get
    End Property

#End Region
    Public ReadOnly Property ParameterType() As VTParameterType
        Get
            ' The raw integer is kept. Zero maps to Waveform and any other value to Trend, so for
            ' example 2 reads as Trend.
            If msType = 0 Then
                Return VTParameterType.Waveform
            Else
                Return VTParameterType.Trend
            End If

        End Get
    End Property


    Public ReadOnly Property ScaleBounds() As Graph.TScaleBounds
        Get
            ScaleBounds = mtsbScaleBounds
        End Get
    End Property

    Public Sub Initialize(ByVal sDisplayName As String, _
                          ByVal sKey As String, _
                          ByVal sUnit As String, ByVal mType As Integer)
        Dim rFactorExponent As Integer

        ' Passed to the converter's Initialize together with the display unit.
        rFactorExponent = -1 ' -1 indicates no conversion

        msKey = sKey
        msTitleLID = sDisplayName
        msType = mType ' use VTParameterType value
        meunDisplayUnit = sUnit
        ' The checks run in this order and match substrings. A key such as "LOWFLOW" gets the flow
        ' converter, and keys containing "VOL", "OXY" or none of the listed words get no
        ' converter.
        If msKey.Contains("FLOW") Then
            micoConverter = New Common.ConvertMlpSec
        ElseIf msKey.Contains("AIRPRESS") Then
            micoConverter = New Common.ConvertCmh2O
        ElseIf msKey.Contains("HIGHPRESS") Then
            micoConverter = New Common.ConvertCmh2O
        ElseIf msKey.Contains("LOWPRESS") Then
            micoConverter = New Common.ConvertCmh2O
        ElseIf msKey.Contains("VOL") Then
            micoConverter = Nothing
        ElseIf msKey.Contains("OXY") Then
            micoConverter = Nothing
        Else
            micoConverter = Nothing
        End If

        AssignScaleBoundaries()

        msValueFormat = "0.00"

        If Not (micoConverter Is Nothing) Then
            micoConverter.Initialize(rFactorExponent, meunDisplayUnit)
        End If

    End Sub

    Private Sub AssignScaleBoundaries()
        ' Only exact matches apply here, so a key like "LOWFLOW" gets the flow converter above but
        ' not these flow bounds.
        Select Case msKey
            Case "FLOW"
                ' The upper limit is Min plus Span: -166.67 + 333.34 = 166.67, a range symmetric
                ' about zero. The pressure case gives -10 to 10.
                mtsbScaleBounds.Min = -166.67F
                mtsbScaleBounds.Span = 333.34F

            Case "AIRPRESS", "HIGHPRESS", "LOWPRESS"
                'Common Scale settings for pressure waveform
                mtsbScaleBounds.Min = -10.0F
                mtsbScaleBounds.Span = 20.0F

        End Select

        ' This fallback applies to keys not matched above whenever Min and Span hold equal values.
        ' The range then becomes -1 to 1.
        If mtsbScaleBounds.Min = mtsbScaleBounds.Span Then
            mtsbScaleBounds.Min = -1.0F
            mtsbScaleBounds.Span = 2.0F
        End If
    End Sub

    Public Function Translate(ByVal text As String) As String
        Try
            If Not (commonObject Is Nothing) Then
                ' Looked up with "VTPlus" as the first argument. Without a constants object, the
                ' result is Nothing.
                Return commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing
        Catch oCOMException As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", oCOMException.StackTrace, Common.EnumMessageType.Error)
            Throw
        Catch exException As System.Exception
            LogError("Exception when loading the user control.", exException.StackTrace, Common.EnumMessageType.Error)
            Throw
        End Try
    End Function

    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.Error)
        Try
            Dim exceptionMessage As New StringBuilder
            exceptionMessage.Append(text)
            exceptionMessage.Append(exception)

            ' The message text and the stack trace are joined with no separator.
            Common.LogClass.LogMessages(Me, exceptionMessage.ToString, messageType)
        Catch exException As System.Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & exException.StackTrace)
            Throw
        End Try
    End Sub

    Public Sub New()
        commonObject = New Common.PlugInConstants
        commonObject = New Common.PlugInConstants
    End Sub
End Class
