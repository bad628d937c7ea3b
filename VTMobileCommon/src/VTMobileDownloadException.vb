''' <summary>
''' Exception of the VT Mobile download program; its parts catch it by this name.
''' </summary>
Public Class VTMobileDownloadException
    Inherits Exception
End Class
