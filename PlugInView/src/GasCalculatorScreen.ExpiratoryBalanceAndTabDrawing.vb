' Keeps the expiratory gas mix summing to 100 percent, and owner-draws the headers of the
' calculator's tab control. CalculateExpiratoryBalanceGas totals the fifteen expiratory
' NumericUpDown fields and subtracts the field of the checked radio button in pnlBalanceGases. It
' then writes the remainder into that balance field, using the shared field sumofAllGases as its
' running total, and it does nothing until isGasCalculatorLoaded is True. When the other gases
' already exceed 100, it resets the control passed in to 0 and queues ShowMessage through
' BeginInvoke. tbGasCalculator_DrawItem paints each tab header in the form's back color with
' centred black text, rotated for tabs aligned left or right.
Partial Public Class GasCalculatorScreen
    Inherits System.Windows.Forms.Form
    Implements PlugInPresenter.IGasCalculatorView

    ''' <summary>
    ''' Calculate the inspiratory/expiratory balance gas value automatically and display it in the corresponding textBox
    ''' based on the checked value and entered textbox value.
    ''' </summary>
    Public Sub CalculateExpiratoryBalanceGas(ByVal objControl As NumericUpDown)
        ' Each of the three catches logs a timestamp and stack trace and then rethrows with Throw,
        ' which keeps the original stack for the caller.
        Try
            ' Until isGasCalculatorLoaded is True the method changes no field, whatever control is
            ' passed in.
            If (isGasCalculatorLoaded = True) Then

                'MAINT-401 - To Get the value checked gas radio button
                sumofAllGases = CDbl(nudExpiratoryN2.Value + nudExpiratoryO2.Value + nudExpiratoryCO2.Value + nudExpiratoryN2O.Value + nudExpiratoryHe.Value + _
                                     nudExpiratoryCustom1.Value + nudExpiratoryCustom2.Value + nudExpiratoryCustom3.Value + nudExpiratoryCustom4.Value + nudExpiratoryCustom5.Value + _
                                     nudExpiratoryCustom6.Value + nudExpiratoryCustom7.Value + nudExpiratoryCustom8.Value + nudExpiratoryCustom9.Value + nudExpiratoryCustom10.Value)

                ' The checked radio button in pnlBalanceGases picks the balance gas, and if none
                ' is checked no field is changed. Each button is matched by its Name against the
                ' literal strings below, so a renamed button no longer matches any case.
                For Each rdoControl As Control In pnlBalanceGases.Controls
                    If (TypeOf rdoControl Is RadioButton) AndAlso CType(rdoControl, System.Windows.Forms.RadioButton).Checked Then
                        Dim rdoBtnName As String = rdoControl.Name
                        Select Case rdoBtnName
                            Case "rdoHe"
                                ' Subtracting the balance field's own value leaves the total of
                                ' the other gases, rounded to two decimals. Example: O2 30 and He
                                ' 79 with rdoHe checked gives 109 - 79 = 30, so He becomes 100 -
                                ' 30 = 70.
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryHe.Value), 2, TriState.True)
                                ' Above 100, no balance value can bring the mix back to 100. The
                                ' warning is queued with BeginInvoke so it appears after the
                                ' current event handling finishes, and the control the user just
                                ' changed is set to 0.
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                ' FormatNumber returns a string, which is converted back to a
                                ' Decimal when assigned to Value.
                                nudExpiratoryHe.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)

                            Case "rdoN2"
                                ' Same steps as the helium case, with N2 as the balance gas.
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryN2.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryN2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoN2O"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryN2O.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryN2O.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoO2"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryO2.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                ' Unlike most cases, the third argument here is UseDefault, and
                                ' the fourth argument, True, tells FormatNumber to put negative
                                ' numbers in parentheses.
                                nudExpiratoryO2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.UseDefault, TriState.True)
                            Case "rdoCO2"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCO2.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCO2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)

                            ' The ten custom gases follow the same pattern, each pairing its own
                            ' radio button name with its own expiratory field.
                            Case "rdoCustom1"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom1.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom1.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom2"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom2.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom2.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom3"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom3.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                ' As in the O2 case, the arguments here differ from the other
                                ' custom gases, with the fourth one putting negative numbers in
                                ' parentheses.
                                nudExpiratoryCustom3.Value = FormatNumber(100 - sumofAllGases, 2, TriState.UseDefault, TriState.True)
                            Case "rdoCustom4"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom4.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom4.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom5"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom5.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom5.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom6"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom6.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom6.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom7"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom7.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom7.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom8"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom8.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom8.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom9"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom9.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom9.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                            Case "rdoCustom10"
                                sumofAllGases = FormatNumber(sumofAllGases - CDbl(nudExpiratoryCustom10.Value), 2, TriState.True)
                                If (sumofAllGases > 100) Then
                                    Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf ShowMessage))
                                    objControl.Value = 0D
                                End If
                                nudExpiratoryCustom10.Value = FormatNumber(100 - sumofAllGases, 2, TriState.True)
                        End Select
                    End If
                Next
            End If

        Catch ex As Common.GasFlowAnalyzerException
            ' VB string literals have no escape sequences, so "\n" reaches the log as a backslash
            ' followed by n.
            Common.LogClass.LogMessages(Me, "Exception while calculating Expiratory Balance Gas." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ComExp As System.Runtime.InteropServices.COMException
            ' COMException gets the same handling as the other exceptions, and the more specific
            ' catches must stay before the general Exception catch to be reached.
            Common.LogClass.LogMessages(Me, "Exception while calculating Expiratory Balance Gas." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ComExp.StackTrace, Common.EnumMessageType.Errors)
            Throw
        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while calculating Expiratory Balance Gas." + DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, Common.EnumMessageType.Errors)
            Throw
        End Try
    End Sub

    ' MAINT-1803 Code added in Line to Resolve Red X corrupter
    Private Sub tbGasCalculator_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tbGasCalculator.DrawItem
        'Get the Tab Page you are about to draw
        Dim tp As TabPage = tbGasCalculator.TabPages(e.Index)

        'Get the area for the Tab Page
        Dim rect As Rectangle = tbGasCalculator.GetTabRect(e.Index)
        'Create a new String format horizontal and vertical aligned to the centre
        Dim sfMain As StringFormat = New StringFormat()

        ' Centring in both directions keeps the text in the middle of the rect, whether or not the
        ' rect was inflated or rotated.
        sfMain.LineAlignment = StringAlignment.Center
        sfMain.Alignment = StringAlignment.Center

        'Create a new Solid brush based on the form's back color
        Dim formBackgroundBrush As SolidBrush = New SolidBrush(Me.BackColor)
        'Create a new Solid Brush Based on black
        Dim foreBrush As SolidBrush = New SolidBrush(Color.Black)

        ' The selected tab's rect grows by 2 pixels on every side, so its filled background is 4
        ' pixels wider and taller than an unselected tab's.
        If ((e.State And DrawItemState.Selected) <> 0) Then
            'Expand as it is selected
            rect.Inflate(2, 2)
        End If

        ' Tabs aligned left or right have tall, narrow header rects, so their text is drawn
        ' rotated: 90 degrees for right-aligned tabs and 270 for left-aligned tabs.
        If tbGasCalculator.Alignment = TabAlignment.Left Or tbGasCalculator.Alignment = TabAlignment.Right Then
            Dim angle As Single = 90

            If tbGasCalculator.Alignment = TabAlignment.Left Then
                angle = 270
            End If

            ' The origin moves to the tab's centre, found with integer division, so the rotation
            ' turns about that point.
            Dim p As PointF = New PointF(rect.Left + rect.Width \ 2, rect.Top +
             rect.Height \ 2)
            e.Graphics.TranslateTransform(p.X, p.Y)
            e.Graphics.RotateTransform(angle)

            ' After rotation the rect is rebuilt around the new origin with width and height
            ' swapped. Example: a tab at (0,100) of size 20 by 80 has centre (10,140) and becomes
            ' (-40,-10) of size 80 by 20. ResetTransform below undoes the translation and rotation
            ' before the next tab is drawn.
            rect = New Rectangle(-rect.Height \ 2, -rect.Width \ 2,
            rect.Height, rect.Width)

        End If

        'Fill in the Tab Page
        e.Graphics.FillRectangle(formBackgroundBrush, rect)
        'Draw the text for the Tab Header
        e.Graphics.DrawString(tp.Text, e.Font, foreBrush, rect, sfMain)

        'Remove Transform so we can apply it again
        e.Graphics.ResetTransform()

        'Cleanup
        formBackgroundBrush.Dispose()
        ' The brushes and the StringFormat are created again for every tab drawn, so each one is
        ' disposed here to release its GDI+ resources.
        sfMain.Dispose()
        foreBrush.Dispose()
    End Sub


    ''' <summary>
    ''' Runs through BeginInvoke from CalculateExpiratoryBalanceGas, so the modal box opens after
    ''' the value change has been handled rather than in the middle of it.
    ''' </summary>
    Private Sub ShowMessage()
        ' The caption is looked up through commonClassObject.LanguageSet.Translate, while the
        ' message text itself is fixed in English.
        MsgBox("ERROR: Gas Percentages cannot exceed 100%.", MsgBoxStyle.OkOnly, commonClassObject.LanguageSet.Translate("VTPlus", "20341::VT Gas Flow Analyzer"))
    End Sub


End Class
