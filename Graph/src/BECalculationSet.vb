''' <summary>
''' Holds one measurement object for each trend parameter, keyed by the parameter's key, so that
''' computed results can be routed to it by name and later reset. Initialize builds the set from a
''' parameter list, and StoreResult forwards values to the matching measurement. ResetCalculations
''' resets every measurement and keeps it, while ResetValues resets them and then removes them all.
''' </summary>
Public Class BECalculationSet
    Inherits System.Object

    ''' <summary>
    ''' Created lazily. It stays Nothing until Initialize finds a trend parameter or NewEnum is
    ''' called, so members test for Nothing before using it.
    ''' </summary>
    Private mncmeCalculations As Collection

    Public ReadOnly Property Count() As Integer
        Get
            If Not mncmeCalculations Is Nothing Then
                Count = mncmeCalculations.Count()
            Else
                Count = 0
            End If

        End Get
    End Property

    Public Function NewEnum() As System.Collections.IEnumerator
        ' An empty collection is created here so that callers get a usable enumerator even before
        ' Initialize.
        If mncmeCalculations Is Nothing Then
            mncmeCalculations = New Collection
        End If
        NewEnum = mncmeCalculations.GetEnumerator
    End Function

    Default Public ReadOnly Property Index(ByVal vIndex As Integer) As BEMeasurement
        Get
            Index = mncmeCalculations.Item(vIndex)
        End Get
    End Property

    Public ReadOnly Property Item(ByVal vKey) As BEMeasurement
        Get
            Item = mncmeCalculations.Item(vKey)
        End Get
    End Property

    Public Sub Initialize(ByVal cpl As BEParameterList)
        Dim I As Integer
        Dim par As BEParameterDetails
        Dim cm As BEMeasurement

        For I = 1 To cpl.Count
            par = cpl.Index(I)

            ' Waveform parameters are skipped. If the list has no trend parameters, the collection
            ' is never created and Count stays 0.
            If par.ParameterType = BEParameterDetails.VTParameterType.Trend Then
                If mncmeCalculations Is Nothing Then
                    mncmeCalculations = New Collection
                End If
                cm = New BEMeasurement
                cm.Initialize(par)
                ' Collection.Add throws on a key that is already present. Calling Initialize a
                ' second time without ResetValues in between therefore fails on the first repeated
                ' key.
                mncmeCalculations.Add(cm, par.Key, Nothing, Nothing)
            End If
        Next
    End Sub

    Public Sub StoreResult(ByVal keyName As String, ByVal dValue As Double(), ByVal rDrawMin As Double, ByVal rDrawMax As Double, ByVal rDrawAvg As Double)
        Try
            Dim mObj As BEMeasurement

            mObj = Nothing

            If Not (mncmeCalculations Is Nothing) Then
                If (mncmeCalculations.Contains(keyName) = True) Then
                    mObj = CType(mncmeCalculations.Item(keyName), BEMeasurement)
                End If
            End If

            ' An unknown key or an empty set is ignored without error.
            If Not mObj Is Nothing Then
                mObj.StoreValue(dValue, rDrawMin, rDrawMax, rDrawAvg)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Sub ResetCalculations()
        Dim I As Integer
        Dim mCalcObj As BEMeasurement

        For I = 1 To Count
            mCalcObj = CType(mncmeCalculations.Item(I), BEMeasurement)
            mCalcObj.ResetValues()
        Next
    End Sub
    Public Sub ResetValues()
        Dim I As Integer
        Dim mCalcObj As New BEMeasurement

        For I = 1 To Count
            mCalcObj = CType(mncmeCalculations.Item(I), BEMeasurement)
            mCalcObj.ResetValues()
        Next

        ' Unlike ResetCalculations, this then removes the measurements, leaving Count at zero
        ' until the next Initialize.
        If Not mncmeCalculations Is Nothing Then mncmeCalculations.Clear()
    End Sub

End Class
