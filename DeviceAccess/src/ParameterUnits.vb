''' <summary>
''' Holds three strings together, a parameter name, its unit name and a key name, through plain
''' read/write properties with no checks, so each may be Nothing until set.
''' </summary>
Public Class ParameterUnits
    Private sparameterName As String
    Private sUnitName As String
    Private sKeyName As String


    Public Property ParameterName() As String
        Get
            Return sparameterName
        End Get
        Set(ByVal value As String)
            sparameterName = value
        End Set
    End Property

    Public Property UnitName() As String
        Get
            Return sUnitName
        End Get
        Set(ByVal value As String)
            sUnitName = value
        End Set
    End Property

    Public Property keyName() As String
        Get
            Return sKeyName
        End Get
        Set(ByVal value As String)
            sKeyName = value
        End Set
    End Property

End Class
