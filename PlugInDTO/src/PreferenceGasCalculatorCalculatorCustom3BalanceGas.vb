''' <summary>
''' Keeps thirteen Boolean flags, BG1 to BG13, each stored by XmlSerializer as an attribute of one
''' element. A flag can be addressed either by its own property or by its name as a string. The
''' default indexed property reads it and SetPropertyValue writes it, both by matching the name
''' against the type's properties through reflection. Clone gives back a new instance with the same
''' thirteen flags, so the copy and the source can change independently.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class PreferenceGasCalculatorCalculatorCustom3BalanceGas

    ''' <summary>
    ''' Flags begin as False, and deserialization leaves False in place for any attribute the XML
    ''' omits.
    ''' </summary>
    Private BG1Field As Boolean

    Private BG2Field As Boolean

    Private BG3Field As Boolean

    Private BG4Field As Boolean

    Private BG5Field As Boolean

    Private BG6Field As Boolean

    Private BG7Field As Boolean

    Private BG8Field As Boolean

    Private BG9Field As Boolean

    Private BG10Field As Boolean

    Private BG11Field As Boolean

    Private BG12Field As Boolean

    Private BG13Field As Boolean


   ''' <summary>
   ''' Used as obj("BG12"): each public property name is compared with PropName, and the first
   ''' match's value is returned as Boolean, so obj("BG12") mirrors BG12. With no match, control
   ''' leaves the loop without a Return and the getter yields False, so an unknown name cannot be
   ''' told apart from a cleared flag.
   ''' </summary>
   <System.Xml.Serialization.XmlAttributeAttribute()> _
   Default Public ReadOnly Property GetPropertyValue(ByVal PropName As String) As Boolean
      Get
         Dim info As Reflection.PropertyInfo()
         ' Property metadata is looked up afresh on each access, so every call scans all public
         ' properties by reflection, including both name-based accessors.
         info =  GetType(PreferenceGasCalculatorCalculatorCustom3BalanceGas).GetProperties()
         for each data as Reflection.PropertyInfo  In info
            Dim n As string =  data.Name.ToString
            if ( PropName = n) then
                ' GetValue receives Nothing for index arguments, which the parameterless BG
                ' properties expect, and CType unboxes its Object result.
                return Ctype(data.GetValue(me,Nothing),boolean)
            End If
         Next
      End Get
   End Property

   ''' <summary>
   ''' obj.SetPropertyValue("BG5") = False sends False through the BG5 setter. Iteration continues
   ''' past the match, but since names are unique only one property changes. An unrecognised name
   ''' changes nothing and throws nothing.
   ''' </summary>
   Public WriteOnly Property SetPropertyValue(ByVal PropName As String) As Boolean
      Set(ByVal value As Boolean)
         Dim info As Reflection.PropertyInfo()
         info =  GetType(PreferenceGasCalculatorCalculatorCustom3BalanceGas).GetProperties()
         for each data as Reflection.PropertyInfo  In info
            Dim n As string =  data.Name.ToString
            if ( PropName = n) then
                data.SetValue(Me, value,Nothing)
            End If
         Next
      End Set
   End Property

    ''' <summary>
    ''' Straight pass-through. The XmlAttribute marker maps it to an attribute named after the
    ''' property, written as true or false.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG1() As Boolean
        Get
            Return Me.BG1Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG1Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG2() As Boolean
        Get
            Return Me.BG2Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG2Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG3() As Boolean
        Get
            Return Me.BG3Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG3Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG4() As Boolean
        Get
            Return Me.BG4Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG4Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG5() As Boolean
        Get
            Return Me.BG5Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG5Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG6() As Boolean
        Get
            Return Me.BG6Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG6Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG7() As Boolean
        Get
            Return Me.BG7Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG7Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG8() As Boolean
        Get
            Return Me.BG8Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG8Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG9() As Boolean
        Get
            Return Me.BG9Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG9Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG10() As Boolean
        Get
            Return Me.BG10Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG10Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG11() As Boolean
        Get
            Return Me.BG11Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG11Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG12() As Boolean
        Get
            Return Me.BG12Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG12Field = value
        End Set
    End Property


    <System.Xml.Serialization.XmlAttributeAttribute()> _
   Public Property BG13() As Boolean
        Get
            Return Me.BG13Field
        End Get

        Set(ByVal value As Boolean)
            Me.BG13Field = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all thirteen flags into a fresh instance in name-sorted order, BG10 to BG13 before
    ''' BG2. Each setter touches only its own field, so the order has no effect on the result.
    ''' </summary>
    Public Function Clone() As PreferenceGasCalculatorCalculatorCustom3BalanceGas
        Dim u As New PreferenceGasCalculatorCalculatorCustom3BalanceGas
        u.BG1 = Me.BG1
        u.BG10 = Me.BG10
        u.BG11 = Me.BG11
        u.BG12 = Me.BG12
        u.BG13 = Me.BG13
        u.BG2 = Me.BG2
        u.BG3 = Me.BG3
        u.BG4 = Me.BG4
        u.BG5 = Me.BG5
        u.BG6 = Me.BG6
        u.BG7 = Me.BG7
        u.BG8 = Me.BG8
        u.BG9 = Me.BG9
        Return u
    End Function
End Class
