''' <summary>
''' An empty class: it declares no fields, methods or properties.
''' </summary>
Public Class TestRecordPresenter

End Class
