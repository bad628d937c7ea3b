' Forwards edits from the gas temperature and relative humidity up-down controls through
' SendChangeEvent, but only once the initialized flag is True. It also stores the VT305 humidity
' value on the presenter's preference entity and rounds that humidity to steps of ten. It
' owner-draws the preference tab headers, rotating the text for tabs on the left or right, and
' shows HelpText as a tooltip on the help picture boxes. Every event handler that can fail logs
' the failure and then rethrows it. The first time the view becomes visible, it calls Initialize
' if that has not happened yet.
Imports System.Windows.Forms
Imports System.Text
Imports Common
Imports System.Globalization
Imports AnsurTypeLib

Partial Public Class PreferenceView
    Inherits System.Windows.Forms.UserControl
    Implements ICustomControl
    Implements IDialog
    Implements PlugInPresenter.IPreferenceView

#Region "Private member declarations"
#End Region

    ''' <summary>
    ''' Events raised while initialized is False are dropped, so no change notification leaves the
    ''' view before Initialize has run.
    ''' </summary>
    Private Sub nudGasTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudGasTemperature.ValueChanged
        Try
            If initialized Then
                SendChangeEvent()
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            ' Each catch logs a fixed message with the current local time and the stack trace,
            ' using the Errors message type, and then rethrows.
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  gasFlowAnalyzerException.StackTrace, EnumMessageType.Errors)

            ' A bare Throw rethrows the same exception with its stack intact, so the caller of the
            ' event still sees the failure after it is logged.
            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch e2 As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  e2.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This handler is wired to nudVTPlusMobileRelativeHumidity, not to the VT305 control. It
    ''' follows the same gate-then-forward pattern as the gas temperature handler.
    ''' </summary>
    Private Sub nudRelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVTPlusMobileRelativeHumidity.ValueChanged
        Try
            If initialized Then
                SendChangeEvent()
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  gasFlowAnalyzerException.StackTrace, EnumMessageType.Errors)

            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch e2 As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & _
                                                  Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " & _
                                                  e2.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' DrawItem fires only when the TabControl's DrawMode is OwnerDrawFixed. Each header is painted
    ''' here as a background fill plus centred text in the header's rectangle.
    ''' </summary>
    Private Sub tbctrlPreference_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tbctrlPreference.DrawItem
        Dim myTab As TabPage
        myTab = tbctrlPreference.TabPages(e.Index)
        Dim myTabRect As Rectangle
        myTabRect = tbctrlPreference.GetTabRect(e.Index)

        Dim backBrush As SolidBrush
        backBrush = New SolidBrush(Me.BackColor)
        Dim foreBrush As SolidBrush
        foreBrush = New SolidBrush(Color.Black)
        Dim sf As StringFormat
        sf = New StringFormat

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        Dim selected As Boolean
        ' DrawItemState is a flag set, so the Selected bit is masked out rather than compared for
        ' equality with the whole state.
        selected = ((e.State And DrawItemState.Selected) = DrawItemState.Selected)

        If selected Then
            ' Inflate grows every side by 2 pixels. For example, an 80x20 rectangle at (0,10)
            ' becomes 84x24 at (-2,8), so the selected tab's fill covers its border.
            myTabRect.Inflate(2, 2)
        End If

        ' For side tabs the Graphics origin is moved to the tab's centre and rotated, so the text
        ' runs along the tab. Right tabs turn by 90 degrees and left tabs by 270.
        If (tbctrlPreference.Alignment = TabAlignment.Left) Or _
                (tbctrlPreference.Alignment = TabAlignment.Right) Then
            Dim rotateAngle As Single
            rotateAngle = 90

            If tbctrlPreference.Alignment = TabAlignment.Left Then
                rotateAngle = 270
            End If

            ' The integer division (\) keeps the centre on whole pixels. A tab at Left 0, Top 10,
            ' Width 20, Height 80 gives the centre (10,50).
            Dim cp As New PointF(myTabRect.Left + _
                (myTabRect.Width \ 2), myTabRect.Top + (myTabRect.Height \ 2))

            e.Graphics.TranslateTransform(cp.X, cp.Y)
            e.Graphics.RotateTransform(rotateAngle)
            ' After rotation the width and height swap, and the rectangle is re-centred on the new
            ' origin. The 20x80 tab becomes (-40,-10) with size 80x20, so the fill and the centred
            ' text land back on the tab.
            myTabRect = New Rectangle(-(myTabRect.Height \ 2), -(myTabRect.Width \ 2), myTabRect.Height, myTabRect.Width)
        End If

        e.Graphics.FillRectangle(backBrush, myTabRect)
        e.Graphics.DrawString(myTab.Text, e.Font, foreBrush, myTabRect, sf)
        ' This restores the identity transform, so nothing drawn afterwards on this Graphics is
        ' shifted or rotated by this tab's drawing.
        e.Graphics.ResetTransform()

        ' The brushes and the StringFormat are created on every draw and hold GDI+ resources, so
        ' they are released each time.
        backBrush.Dispose()
        foreBrush.Dispose()
        sf.Dispose()

    End Sub

    ''' <summary>
    ''' Every help box shows the same HelpText string. The tooltip is set again on each hover, so
    ''' the current text is always shown.
    ''' </summary>
    Private Sub pbHelpVentilator_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHelpVentilator.MouseHover
        Me.ToolTip2.SetToolTip(pbHelpVentilator, HelpText.ToString())
    End Sub

    Private Sub pbHelpAdvanced_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHelpAdvanced.MouseHover
        Me.ToolTip2.SetToolTip(pbHelpAdvanced, HelpText.ToString())
    End Sub

    Private Sub pbHelpGas_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHelpGas.MouseHover
        Me.ToolTip2.SetToolTip(pbHelpGas, HelpText.ToString())
    End Sub

    ''' <summary>
    ''' A click sets the tooltip and then calls the hover handler, which sets the same text again.
    ''' The hover handlers never read their arguments, so passing Nothing is harmless.
    ''' </summary>
    Private Sub pbHelpUnit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpUnit.Click
        Me.ToolTip2.SetToolTip(pbHelpUnit, HelpText.ToString())
        pbHelpUnit_MouseHover(Nothing, Nothing)
    End Sub

    Private Sub pbHelpVentilator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpVentilator.Click
        Me.ToolTip2.SetToolTip(pbHelpVentilator, HelpText.ToString())
        pbHelpVentilator_MouseHover(Nothing, Nothing)
    End Sub

    Private Sub pbHelpGas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpGas.Click
        Me.ToolTip2.SetToolTip(pbHelpGas, HelpText.ToString())
        pbHelpGas_MouseHover(Nothing, Nothing)
    End Sub

    Private Sub pbHelpAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbHelpAdvanced.Click
        Me.ToolTip2.SetToolTip(pbHelpAdvanced, HelpText.ToString())
        pbHelpAdvanced_MouseHover(Nothing, Nothing)
    End Sub

    Private Sub pbHelpUnit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHelpUnit.MouseHover
        Me.ToolTip2.SetToolTip(pbHelpUnit, HelpText.ToString())
    End Sub

    ''' <summary>
    ''' Typed text in a NumericUpDown is not committed to Value until validation. Sending the change
    ''' on KeyUp reports an edit to the view before the user leaves the box.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudVT305RelativeHumidity.KeyUp
        Try
            If initialized Then
                SendChangeEvent()
            End If
        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 gasFlowAnalyzerException.StackTrace, EnumMessageType.Errors)

            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch e2 As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 e2.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' On leaving the control, its limits are first taken from the VT305 relative humidity
    ''' settings. Then the leave-time validation is applied with the setting's decimal count and
    ''' default value. Only after that is the value written back.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.LostFocus
        Try
            If initialized Then
                validateControlsClassObject.UpDownConfigure(nudVT305RelativeHumidity, preferencePresenterObject.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.MinValue,
                                                                preferencePresenterObject.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.MaxValue)

                validateControlsClassObject.UpDownControlLeave(nudVT305RelativeHumidity, preferencePresenterObject.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.NoofDecimals,
                                                               preferencePresenterObject.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.DefaultValue)

                ' The setting is stored as a Byte. CByte rounds the Decimal to the nearest whole
                ' number, with ties going to the even number. A value outside 0 to 255 raises
                ' OverflowException, which the general catch logs and rethrows.
                preferencePresenterObject.PreferenceEntity.GasSettingsField.VT305.RelativeHumidity.SetValue = CByte(nudVT305RelativeHumidity.Value)

            End If
        Catch GasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 GasFlowAnalyzerException.StackTrace, EnumMessageType.Errors)

            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch e2 As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the RelativeHumidity control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 e2.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The value is rounded to a multiple of ten, and a last digit of exactly 5 rounds down. For
    ''' example, 47 becomes 50, 45 becomes 40 and 42 becomes 40. Double Mod keeps fractions, so 47.5
    ''' gives a remainder of 7.5 and becomes 50.
    ''' </summary>
    Private Sub nudVT305RelativeHumidity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudVT305RelativeHumidity.ValueChanged
        Dim valueAssignment As Double
        Dim lastDigit As Double

        Try
            valueAssignment = CDbl(nudVT305RelativeHumidity.Value)

            lastDigit = valueAssignment Mod 10

            If (lastDigit <> 0) Then

                If (lastDigit <= 5) Then

                    valueAssignment = valueAssignment - lastDigit

                ElseIf (lastDigit > 5) Then

                    lastDigit = 10 - lastDigit

                    valueAssignment = valueAssignment + lastDigit

                End If
            End If

            ' Assigning a different Value raises ValueChanged again, re-entering this handler. On
            ' that pass the remainder is 0, so the value is unchanged and the recursion stops. A
            ' rounded edit therefore reaches SendChangeEvent twice: once from the nested call and
            ' once here. If the rounded value falls outside Minimum and Maximum, the assignment
            ' throws ArgumentOutOfRangeException.
            nudVT305RelativeHumidity.Value = CDec(valueAssignment)
            If initialized Then
                SendChangeEvent()
            End If

        Catch gasFlowAnalyzerException As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 gasFlowAnalyzerException.StackTrace, EnumMessageType.Errors)

            Throw
        Catch comException As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 comException.StackTrace, EnumMessageType.Errors)
            Throw
        Catch e2 As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." &
                                 Date.Now.ToString(CultureInfo.CurrentCulture) + "\n " &
                                 e2.StackTrace, EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The Load event of VT305GasTypeView is handled with no action.
    ''' </summary>
    Private Sub VT305GasTypeView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles VT305GasTypeView.Load

    End Sub

    ''' <summary>
    ''' A view shown before anything initialized it loads its preference values here (its own flag:
    ''' the presenter is Shared, and set already by any view made before). Not on Load: the help
    ''' text's ActiveX control creates the view's handle inside InitializeComponent, raising Load there.
    ''' </summary>
    Private Sub PreferenceView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Initialize is called without an argument. Once initialized is True, later show and hide
        ' toggles pass through without calling it again.
        If Visible AndAlso Not initialized Then Initialize(Nothing)
    End Sub
End Class
