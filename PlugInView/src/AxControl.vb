''' <summary>
''' The control the expected-result form keeps in m_axCtrl and selects and refreshes when it loads.
''' </summary>
Public Class AxControl
    Inherits System.Windows.Forms.Control
End Class
