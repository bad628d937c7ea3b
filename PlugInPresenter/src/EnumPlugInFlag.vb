''' <summary>
''' Bits of the plug-in's tag (BasePlugInPresenter.PlugInTag): LicenseGood is set when the licence
''' check lets the plug-in run.
''' </summary>
<Flags()> _
Public Enum EnumPlugInFlag As Long
    LicenseGood = 1
End Enum
