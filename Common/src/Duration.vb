''' <summary>
''' Stores an hours, minutes and seconds triple with value equality and no arithmetic. The three
''' properties write the fields with no range check or carrying, so 90 minutes and 1 hour 30 minutes
''' stay distinct and compare unequal. Equals, = and &lt;&gt; all route through Equal, which
''' compares field by field.
''' </summary>
Public Structure Duration


#Region "Attributes"

    Private hours As Int32
    Private minutes As Int32
    Private seconds As Int32

#End Region

#Region "Properties"

    Public Property Hour() As Int32
        Get
            Return hours
        End Get
        Set(ByVal Value As Int32)
            hours = Value
        End Set
    End Property

    Public Property Minute() As Int32
        Get
            Return minutes
        End Get
        Set(ByVal Value As Int32)
            minutes = Value
        End Set
    End Property

    Public Property Second() As Int32
        Get
            Return seconds
        End Get
        Set(ByVal Value As Int32)
            seconds = Value
        End Set
    End Property

#End Region

    Public Overrides Function GetHashCode() As Integer
        ' XOR gives equal values equal hashes, but swapped fields collide: 1h 2m 3s and 3h 2m 1s
        ' both give 1 Xor 2 Xor 3 = 0.
        Return hours Xor minutes Xor seconds
    End Function

    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If Not TypeOf obj Is Duration Then Return False
        Return Equal(CType(obj, Duration))
    End Function

    Public Function Equal(ByVal other As Duration) As Boolean
        If Not hours = other.hours Then Return False
        If Not minutes = other.minutes Then Return False
        Return seconds = other.seconds
    End Function
    Public Shared Operator =(ByVal durationFirstValue As Duration, _
                             ByVal durationSecondValue As Duration) As Boolean
        Return durationFirstValue.Equal(durationSecondValue)
    End Operator
    Public Shared Operator <>(ByVal durationFirstValue As Duration, _
                             ByVal durationSecondValue As Duration) As Boolean
        Return Not durationFirstValue.Equal(durationSecondValue)
    End Operator

End Structure
