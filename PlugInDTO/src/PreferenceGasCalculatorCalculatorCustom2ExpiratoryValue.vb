''' <summary>
''' Holds thirteen Double readings, BG1 through BG13, which XmlSerializer serializes as attributes
''' of one element. Code that knows a reading only by its name string uses the default indexed
''' property to read it and SetPropertyValue to write it. Both locate the matching property through
''' reflection and go through its normal getter or setter. Clone copies the thirteen numbers into a
''' fresh instance, leaving the two objects independent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom2ExpiratoryValue

    ''' <summary>
    ''' Readings start at 0.0. Any attribute absent from the XML leaves its reading at 0.0 after
    ''' deserialization, which cannot be told apart from an explicit zero.
    ''' </summary>
    Private BG1Field As Double

    Private BG2Field As Double

    Private BG3Field As Double

    Private BG4Field As Double

    Private BG5Field As Double

    Private BG6Field As Double

    Private BG7Field As Double

    Private BG8Field As Double

    Private BG9Field As Double

    Private BG10Field As Double

    Private BG11Field As Double

    Private BG12Field As Double

    Private BG13Field As Double

   ''' <summary>
   ''' Default property: obj("BG2") scans the type's public properties for one named BG2 and returns
   ''' its value, for example 1.5 after BG2 = 1.5. A name that matches nothing lets the getter end
   ''' without a Return, giving 0.0, the same as an unset reading.
   ''' </summary>
   <System.Xml.Serialization.XmlAttributeAttribute()> _
   Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Double
      Get
         Dim info As Reflection.PropertyInfo()
         ' GetProperties runs on each call, so a lookup costs a reflection scan of every public
         ' property of the type, including this indexer and SetPropertyValue.
         info =  GetType(PreferenceGasCalculatorCalculatorCustom2ExpiratoryValue).GetProperties()
         for each data as Reflection.PropertyInfo  In info
            Dim n As string =  data.Name.ToString
            if ( PropName = n) then
                ' GetValue returns the reading boxed as Object, and CType unboxes it to Double.
                return Ctype(data.GetValue(me,Nothing),double)
            End If
         Next
      End Get
   End Property

   ''' <summary>
   ''' obj.SetPropertyValue("BG9") = 2.25 stores 2.25 through the BG9 setter. Property names are
   ''' unique, so only one property is written even though the loop keeps going after the match. An
   ''' unknown name is ignored without error.
   ''' </summary>
   Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Double
      Set(ByVal value As Double)
         Dim info As Reflection.PropertyInfo()
         info =  GetType(PreferenceGasCalculatorCalculatorCustom2ExpiratoryValue).GetProperties()
         for each data as Reflection.PropertyInfo  In info
            Dim n As string =  data.Name.ToString
            if ( PropName = n) then
                data.SetValue(Me, value,Nothing)
            End If
         Next
      End Set
   End Property

    ''' <summary>
    ''' Pass-through property. The XmlAttribute marker makes XmlSerializer write the Double as an
    ''' attribute named BG1 in culture-invariant text.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG1() As Double
        Get
            Return Me.BG1Field
        End Get

        Set(ByVal value As Double)
            Me.BG1Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG2() As Double
        Get
            Return Me.BG2Field
        End Get

        Set(ByVal value As Double)
            Me.BG2Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG3() As Double
        Get
            Return Me.BG3Field
        End Get

        Set(ByVal value As Double)
            Me.BG3Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG4() As Double
        Get
            Return Me.BG4Field
        End Get

        Set(ByVal value As Double)
            Me.BG4Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG5() As Double
        Get
            Return Me.BG5Field
        End Get

        Set(ByVal value As Double)
            Me.BG5Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG6() As Double
        Get
            Return Me.BG6Field
        End Get

        Set(ByVal value As Double)
            Me.BG6Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG7() As Double
        Get
            Return Me.BG7Field
        End Get

        Set(ByVal value As Double)
            Me.BG7Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG8() As Double
        Get
            Return Me.BG8Field
        End Get

        Set(ByVal value As Double)
            Me.BG8Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG9() As Double
        Get
            Return Me.BG9Field
        End Get

        Set(ByVal value As Double)
            Me.BG9Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG10() As Double
        Get
            Return Me.BG10Field
        End Get

        Set(ByVal value As Double)
            Me.BG10Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG11() As Double
        Get
            Return Me.BG11Field
        End Get

        Set(ByVal value As Double)
            Me.BG11Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG12() As Double
        Get
            Return Me.BG12Field
        End Get

        Set(ByVal value As Double)
            Me.BG12Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG13() As Double
        Get
            Return Me.BG13Field
        End Get

        Set(ByVal value As Double)
            Me.BG13Field = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the thirteen readings one by one in numeric order. Double is a value type, so the new
    ''' instance holds its own values.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom2ExpiratoryValue
        Dim u As New PreferenceGasCalculatorCalculatorCustom2ExpiratoryValue
        u.BG1 = Me.BG1
        u.BG2 = Me.BG2
        u.BG3 = Me.BG3
        u.BG4 = Me.BG4
        u.BG5 = Me.BG5
        u.BG6 = Me.BG6
        u.BG7 = Me.BG7
        u.BG8 = Me.BG8
        u.BG9 = Me.BG9
        u.BG10 = Me.BG10
        u.BG11 = Me.BG11
        u.BG12 = Me.BG12
        u.BG13 = Me.BG13
        Return u
    End Function
End Class
