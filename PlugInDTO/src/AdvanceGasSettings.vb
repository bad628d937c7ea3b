' Holds inspiratory and expiratory gas settings plus a display name as an XML-serializable object,
' and makes copies of it. Clone builds a new instance, copies the name reference and asks each
' child settings object for its own copy. How independent the result is from the original
' therefore depends on those children's Clone methods.
Imports System.Xml
Imports System.Xml.Serialization

''' <remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true)>  _
Partial Public Class AdvanceGasSettings
    
    Private InspiratoryGasSettingsField As PreferenceAdvanceGasSettingsInspiratoryGasSettings
    
    Private ExpiratoryGasSettingsField As PreferenceAdvanceGasSettingsExpiratoryGasSettings
    
    Private DisplayNameField As String

    ''' <summary>
    ''' Sets DisplayName first, then the expiratory and inspiratory children. The order has no
    ''' effect, because each assignment only stores a value.
    ''' </summary>
    Function Clone() As AdvanceGasSettings
        Dim valueCopy As New AdvanceGasSettings
        valueCopy.DisplayName = Me.DisplayName
        valueCopy.ExpiratoryGasSettings = Me.ExpiratoryGasSettings.Clone
        valueCopy.InspiratoryGasSettings = Me.InspiratoryGasSettings.Clone
        Clone = valueCopy
    End Function
    
    '''<remarks/>
    Public Property InspiratoryGasSettings() As PreferenceAdvanceGasSettingsInspiratoryGasSettings
        Get
            Return Me.InspiratoryGasSettingsField
        End Get
        Set
            Me.InspiratoryGasSettingsField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ExpiratoryGasSettings() As PreferenceAdvanceGasSettingsExpiratoryGasSettings
        Get
            Return Me.ExpiratoryGasSettingsField
        End Get
        Set
            Me.ExpiratoryGasSettingsField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property DisplayName() As String
        Get
            Return Me.DisplayNameField
        End Get
        Set
            Me.DisplayNameField = value
        End Set
    End Property
End Class
