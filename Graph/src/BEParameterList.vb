''' <summary>
''' Keeps the parameter definitions for one test in insertion order, together with test-level
''' settings: the test id, predefined trend settings, pressure port and detection threshold.
''' AddParameter creates and initializes each definition. Lookups go either by 1-based position
''' through Index or by key fragment through the default Definition property.
''' </summary>
Public Class BEParameterList
    Private mncpdParamInfo As New Collection
    Private testElementId As Integer
    Private predefinedSettings As BEPreDefinedTrendSettings
    Private detectThresholdValue As Single
    Private pressurPort As Integer
    Public Shared IsLeakTest As Boolean = False
    Public Property TestID() As Integer
        Get
            Return testElementId
        End Get
        Set(ByVal iValue As Integer)
            testElementId = iValue
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mncpdParamInfo.Count
        End Get
    End Property

    Default Public ReadOnly Property Definition(ByVal vIndex) As BEParameterDetails
        Get
            Dim I As Integer
            Dim ParameterObj As BEParameterDetails
            ' A linear scan for the first stored key that contains the argument as a substring.
            ' For example, "PRESS" resolves to whichever of "AIRPRESS", "HIGHPRESS" or "LOWPRESS"
            ' was added first.
            For I = 1 To mncpdParamInfo.Count
                ParameterObj = CType(mncpdParamInfo.Item(I), BEParameterDetails)
                ' The argument is converted to String, so a number also matches as text. For
                ' example, 2 matches any key containing "2".
                If ParameterObj.Key.Contains(CType(vIndex, String)) Then
                    vIndex = ParameterObj.Key
                    Exit For
                End If
            Next

            ' With no match, the original argument is used as is. An integer then gives a
            ' positional lookup, and an unknown key makes Collection.Item throw.
            Definition = CType(mncpdParamInfo.Item(vIndex), BEParameterDetails)
        End Get
    End Property

    Public ReadOnly Property Index(ByVal vIndex As Integer) As BEParameterDetails
        Get
            Index = CType(mncpdParamInfo.Item(vIndex), BEParameterDetails)
        End Get
    End Property

    Public Sub AddParameter(ByVal sDisplayName As String, _
                            ByVal sKey As String, _
                            ByVal sUnit As String, _
                            ByVal mType As Integer)
        Try
            Dim rParamDefObj As New BEParameterDetails

            ' The definition is initialized with the original key, so its converter and scale
            ' bounds come from that key and not from any suffixed key.
            rParamDefObj.Initialize(sDisplayName, sKey, sUnit, mType)
            ' A duplicate key is stored under the key with "D" appended. A third copy of the same
            ' key collides with that suffixed key, and Collection.Add throws.
            If mncpdParamInfo.Contains(sKey) = False Then
                mncpdParamInfo.Add(rParamDefObj, sKey, Nothing, Nothing)
            Else
                sKey = sKey & "D"
                mncpdParamInfo.Add(rParamDefObj, sKey, Nothing, Nothing)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Function NewEnum() As System.Collections.IEnumerator
        Return mncpdParamInfo.GetEnumerator()
    End Function
    Public Property TrendPreDefinedSettings() As BEPreDefinedTrendSettings
        Get
            Return predefinedSettings
        End Get
        Set(ByVal iValue As BEPreDefinedTrendSettings)
            predefinedSettings = iValue
        End Set
    End Property

    Public Property PressurePort() As Integer
        Get
            Return pressurPort
        End Get
        Set(ByVal iValue As Integer)
            pressurPort = iValue
        End Set
    End Property

    Public Property BreadthDetectThreshold() As Single
        Get
            Return detectThresholdValue
        End Get
        Set(ByVal iValue As Single)
            detectThresholdValue = iValue
        End Set
    End Property
End Class
