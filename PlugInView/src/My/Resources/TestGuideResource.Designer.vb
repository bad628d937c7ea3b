Namespace My.Resources
    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class TestGuideResource

        Private Shared resourceMan As Global.System.Resources.ResourceManager
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        '''   Returns the cached ResourceManager instance used by this class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PlugInView.TestGuideResource", GetType(TestGuideResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal Value As Global.System.Globalization.CultureInfo)
                resourceCulture = Value
            End Set
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Device1() As String
            Get
                Return ResourceManager.GetString("Device1", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Device2() As String
            Get
                Return ResourceManager.GetString("Device2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Device3() As String
            Get
                Return ResourceManager.GetString("Device3", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Heading1() As String
            Get
                Return ResourceManager.GetString("Heading1", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Heading2() As String
            Get
                Return ResourceManager.GetString("Heading2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Heading3() As String
            Get
                Return ResourceManager.GetString("Heading3", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property HighPressuretoVTM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HighPressuretoVTM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property HighPressuretoVT305() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HighPressuretoVT305", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property LowPressuretoVTM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LowPressuretoVTM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property LowPressuretoVT305() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LowPressuretoVT305", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Type1() As String
            Get
                Return ResourceManager.GetString("Type1", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Type2() As String
            Get
                Return ResourceManager.GetString("Type2", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized string.
        ''' </summary>
        Friend Shared ReadOnly Property Type3() As String
            Get
                Return ResourceManager.GetString("Type3", resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property VTMonYpiece() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTMonYpiece", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        '''   Looks up a localized resource of type System.Drawing.Bitmap.
        ''' </summary>
        Friend Shared ReadOnly Property VT305onYpiece() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VT305onYpiece", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
