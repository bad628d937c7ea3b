Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The full-screen menu's list used as a user uses it: a click on a waveform row reaches
' FullScreenViewMenuView's ItemClick handler, which hands the row's waveform on as selected.
Public Class MenuClickTests
    Inherits PastTheLicence

    ' A left click as the window system sends it: the button pressed, then released, at a point.
    Private Shared Sub ClickAt(ByVal control As Control, ByVal x As Integer, ByVal y As Integer)
        Dim windowProcedure As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim point As New IntPtr(y << 16 Or x)
        windowProcedure.Invoke(control, {Message.Create(control.Handle, &H201, New IntPtr(1), point)})
        windowProcedure.Invoke(control, {Message.Create(control.Handle, &H202, IntPtr.Zero, point)})
    End Sub

    <Fact>
    Public Sub AClickedWaveformRowIsSelected()
        ' A full-breath result with the master file's standard parameters, its menu filled as the full-screen view fills it.
        Dim parameters As New Graph.BEParameterList With {.TestID = 1000, .TrendPreDefinedSettings = New Graph.BEPreDefinedTrendSettings()}
        For Each parameter As Object In service.LoadCustomControl(1000).ParameterSetting.StandardList
            parameters.AddParameter(parameter.DisplayName, parameter.KeyName, parameter.UnitSelected, Graph.BEParameterDetails.VTParameterType.Waveform)
        Next
        Dim result As New AnsurPresenter.ResultPresenter()
        result.Initialize(Nothing, Nothing, parameters)
        Dim menu As PlugInView.FullScreenViewMenuView = result.FullScreenViewMenuViewObj
        menu.LoadUsercontrols()
        menu.Initialize(result, parameters)
        Dim selected As Graph.IGraphData = Nothing
        Dim selectedBookmark As Integer
        AddHandler menu.ItemSelected, Sub(data, bookmark)
                                          selected = data
                                          selectedBookmark = bookmark
                                      End Sub
        Using form As New Form
            form.Controls.Add(menu)
            form.Show()
            ' The Waveforms heading (12 point, bold) opened at its sign, then its first row, the flow, clicked.
            Dim list As Control = CType(menu.AxtliList.GetOcx(), Control)
            Dim headingHeight As Integer
            Using headingFont As New Font(list.Font.FontFamily, 12, FontStyle.Bold)
                headingHeight = headingFont.Height + 4
            End Using
            ClickAt(list, 4, headingHeight \ 2)
            ClickAt(list, 40, headingHeight + 4)
            Application.DoEvents()
        End Using
        Assert.Same(result.WaveFormData.FlowTable, selected)
        Assert.Equal(menu.AxtliList.get_ItemBM(1), selectedBookmark)
    End Sub

End Class
