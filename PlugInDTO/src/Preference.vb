' Groups the unit, ventilator test, gas, advanced gas and gas calculator settings under one XML
' root element. Each group is exposed through a property that also implements a member of
' IPreference. Clone builds a fresh Preference: two groups use their own Clone methods, and the
' other three go through CopyOf. CopyOf copies an object by writing it to XML in memory and
' reading it back.
Option Strict On
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.IO


''' <summary>
''' The empty Namespace makes XmlSerializer write the Preference root element without a namespace.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), XmlRoot([Namespace]:="", IsNullable:=False), XmlType(AnonymousType:=True), DesignerCategory("code")> _
Public Class Preference
    Implements IPreference

    Private UnitSettingsField As UnitSettings

    Private VentilatorTestSettingsField As VentilatorTestSettings

    Private GasSettingsField As GasSettings

    Private AdvanceGasSettingsField As AdvanceGasSettings

    Private GasCalculatorField As GasCalculator
#Region "Interface IPreference"

    ''' <summary>
    ''' This and the other settings are Public under their XML element names, which Preference
    ''' callers read; an IPreference reference reaches the same values as the ...Field members.
    ''' </summary>
    Public Property UnitSettings() As UnitSettings Implements IPreference.UnitSettingsField
        Get
            Return UnitSettingsField
        End Get
        Set(ByVal value As UnitSettings)
            UnitSettingsField = value
        End Set
    End Property

    Public Property AdvanceGasSettings() As AdvanceGasSettings Implements IPreference.AdvanceGasSettingsField
        Get
            Return AdvanceGasSettingsField
        End Get
        Set(ByVal value As AdvanceGasSettings)
            AdvanceGasSettingsField = value
        End Set
    End Property

    ''' <summary>
    ''' GasCalculator has the same name in the XML, on Preference and on IPreference.
    ''' </summary>
    Public Property GasCalculator() As GasCalculator Implements IPreference.GasCalculator
        Get
            Return Me.GasCalculatorField
        End Get
        Set(ByVal value As GasCalculator)
            Me.GasCalculatorField = value
        End Set
    End Property

    Public Property GasSettings() As GasSettings Implements IPreference.GasSettingsField
        Get
            Return GasSettingsField
        End Get
        Set(ByVal value As GasSettings)
            GasSettingsField = value
        End Set
    End Property

    Public Property VentilatorTestSettings() As VentilatorTestSettings Implements IPreference.VentilatorTestSettingsField
        Get
            Return VentilatorTestSettingsField
        End Get
        Set(ByVal value As VentilatorTestSettings)
            VentilatorTestSettingsField = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' AdvanceGasSettingsField and GasCalculator are dereferenced directly, so both must be set
    ''' before calling. The other three may be Nothing, because CopyOf passes Nothing straight
    ''' through.
    ''' </summary>
    Public Function Clone() As IPreference Implements IPreference.Clone
        Dim ret As Preference = New Preference
        ret.AdvanceGasSettingsField = Me.AdvanceGasSettingsField.Clone
        ret.GasCalculator = Me.GasCalculator.Clone
        ret.GasSettingsField = CopyOf(Me.GasSettingsField)
        ret.UnitSettingsField = CopyOf(Me.UnitSettingsField)
        ret.VentilatorTestSettingsField = CopyOf(Me.VentilatorTestSettingsField)
        Return ret
    End Function

    ''' <summary>
    ''' Works for any class XmlSerializer can handle, which requires a public parameterless
    ''' constructor. Only the public read/write members the serializer writes reach the copy, so
    ''' state held only in private fields is not carried over. A new serializer is built on every
    ''' call.
    ''' </summary>
    Friend Shared Function CopyOf(Of T As Class)(ByVal value As T) As T
        If value Is Nothing Then Return value
        Dim serializer As New XmlSerializer(GetType(T))
        Using stream As New MemoryStream()
            serializer.Serialize(stream, value)
            ' Rewinding is required: after Serialize the position sits at the end of the written
            ' bytes, and Deserialize would then find no XML to read.
            stream.Position = 0
            Return DirectCast(serializer.Deserialize(stream), T)
        End Using
    End Function
End Class
