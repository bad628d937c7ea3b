Partial Class GasCalculatorScreen
    Inherits Form
    Implements PlugInPresenter.IGasCalculatorView

#Region "Components declaration"


#End Region 'Components declaration

End Class
