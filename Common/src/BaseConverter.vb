''' <summary>
''' Common part of the unit converters: keeps the conversion key and the display unit given to
''' Initialize, and converts from the internal unit by the factor of that unit (a converter's
''' units differ by a factor only). Also turns a number of seconds into "hh:mm:ss" text.
''' </summary>
Public MustInherit Class BaseConverter
    Implements IConverter

    Private unitText As String
    Private conversionKey As Integer

    ''' <summary>How many display units one internal unit makes.</summary>
    Protected MustOverride Function Factor(ByVal unit As String) As Single

    Public ReadOnly Property Unit() As String Implements IConverter.Unit
        Get
            Return unitText
        End Get
    End Property

    Public ReadOnly Property SelectedConversion() As Integer Implements IConverter.SelectedConversion
        Get
            Return conversionKey
        End Get
    End Property

    Public Sub Initialize(ByVal selectedConversion As Integer, ByVal value As String) Implements IConverter.Initialize
        conversionKey = selectedConversion
        unitText = value
    End Sub

    Public Function ConvertToInternalUnit(ByVal value As Single) As Single Implements IConverter.ConvertToInternalUnit
        Return value / Factor(unitText)
    End Function

    Public Function ConvertFromInternalUnit(ByVal value As Single) As Single Implements IConverter.ConvertFromInternalUnit
        Return value * Factor(unitText)
    End Function

    Public Shared Function SecondsToTimeString(ByVal seconds As Integer) As String
        Return String.Format("{0:00}:{1:00}:{2:00}", seconds \ 3600, (seconds \ 60) Mod 60, seconds Mod 60)
    End Function
End Class
