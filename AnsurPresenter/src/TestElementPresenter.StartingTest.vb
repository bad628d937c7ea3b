Imports PlugInDTO

Partial Public Class TestElementPresenter

    ''' <summary>
    ''' The guide's Start raises TestGuide_StartingTest: the test is started on the device with this
    ''' element's setup. The guide's StartTest leaves isRunning False when the device does not start.
    ''' </summary>
    Private Sub frmTestGuide_StartingTest(ByVal defaultresultobj As System.Collections.Generic.List(Of TestGuideResults), ByVal instrumentName As String) Handles frmTestGuide.TestGuide_StartingTest
        frmTestGuide.StartTest(configDataObj, defaultresultobj, testCount)
    End Sub

End Class
