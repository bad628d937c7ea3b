''' <summary>
''' Declares a public class with no members, so it holds no state.
''' </summary>
Public Class GraphScaleYPresenter

End Class
