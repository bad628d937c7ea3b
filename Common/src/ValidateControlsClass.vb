' Keeps numeric entry on a Windows Forms form in shape: it sets NumericUpDown bounds, rewrites an
' up-down value when focus leaves it, and for TextBoxes filters keystrokes and then clamps, pads
' and rounds the text on leave. The key-press filter and the TextBox leave handler work as a pair:
' the filter admits only digits, one point, a leading minus and backspace, and the leave handler
' repairs what gets through, such as empty text, a lone minus or a trailing point. Every public
' method logs a failure through LogClass and rethrows it.
Imports System.Globalization
Imports System.Windows.Forms

''' <summary>
''' Holds no fields, so one instance can serve every control on a form, and the calls need no
''' particular order.
''' </summary>
Public Class ValidateControlsClass

#Region " Methods"

    ''' <summary>
    ''' Configures the maximum and minimum value for a up-down control
    ''' </summary>
    ''' <param name="objControl"> Control reference</param>
    ''' <param name="minimumValue"> minimum possible value for the control</param>
    ''' <param name="maximumValue"> maximum possible value for the control</param>
    Public Sub UpDownConfigure(ByVal objControl As NumericUpDown, _
                               ByVal minimumValue As Object, _
                               ByVal maximumValue As Object)
        ' Minimum is set before Maximum; a NumericUpDown raises Maximum when Minimum exceeds it
        ' and lowers Minimum when Maximum falls below it, so if minimumValue exceeds maximumValue
        ' both end at maximumValue. CDec throws for a value that is not numeric, which lands in
        ' the last Catch.
        Try
            objControl.Minimum = CDec(minimumValue)
            objControl.Maximum = CDec(maximumValue)
        Catch ex As GasFlowAnalyzerException
            ' All three Catch blocks log the same timestamped message with the stack trace and
            ' rethrow the original exception; VB takes the first matching Catch, so the specific
            ' types are tried before Exception.
            LogClass.LogMessages(Me, "Exception while configuring control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while configuring control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while configuring control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Method called in the leave event of up-down control
    ''' </summary>
    ''' <param name="objControl">Control reference</param>
    ''' <param name="decimalNumber">Decimal place value to be set</param>
    ''' <param name="defaultValue">Default value to be set for empty control</param>
    Public Sub UpDownControlLeave(ByVal objControl As NumericUpDown, ByVal decimalNumber As Integer, ByVal defaultValue As Object)
        Dim controlValue As String
        Dim strValue As String
        Dim defaultChecker As Boolean
        Dim doubleValue As Double
        ' DecimalPlaces is set first so the control shows the new precision before Value is
        ' rewritten.
        Try
            'set the decimal places in the control
            objControl.DecimalPlaces = decimalNumber
            'check if the value in control is a floating value
            defaultChecker = Double.TryParse(CStr(objControl.Value), doubleValue)
            strValue = System.Convert.ToString(objControl.Value)
            ' Value is a Decimal, so its current-culture string is never empty and normally
            ' parses; the default branch is a guard. FormatNumber rounds to decimalNumber places
            ' with a leading zero and the string is converted back into Value, e.g. 5 with two
            ' places gives "5.00". A result outside the control's Minimum to Maximum makes the
            ' assignment throw ArgumentOutOfRangeException.
            If Not defaultChecker OrElse String.IsNullOrEmpty(strValue) Then
                objControl.Value = FormatNumber(defaultValue, decimalNumber, TriState.True)
            Else
                'Control value is formatted
                objControl.Value = FormatNumber(objControl.Value, decimalNumber, TriState.True)
            End If

            ' Text is rewritten from the committed Value so the box shows the formatted number
            ' rather than what was typed.
            controlValue = System.Convert.ToString(objControl.Value)
            objControl.Text = controlValue
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Method called in the leave event of up-down control for Gas Calculator Smart Client
    ''' </summary>
    ''' <param name="objControl">Control reference</param>
    ''' <param name="decimalNumber">Decimal place value to be set</param>
    ''' <param name="defaultValue">Default value to be set for empty control</param>
    Public Sub GasCalculatorControlsLeave(ByVal objControl As NumericUpDown, ByVal decimalNumber As Integer, ByVal defaultValue As Object)
        Dim controlValue As String
        Dim strValue As String
        Dim defaultChecker As Boolean
        Dim doubleValue As Double
        Try
            'set the decimal places in the control
            objControl.DecimalPlaces = decimalNumber
            'check if the value in control is a floating value
            defaultChecker = Double.TryParse(CStr(objControl.Value), doubleValue)
            strValue = System.Convert.ToString(objControl.Value)
            ' Unlike UpDownControlLeave there is no Else: a valid value keeps its own digits, and
            ' only the DecimalPlaces set above changes how it is shown.
            If Not defaultChecker OrElse String.IsNullOrEmpty(strValue) Then
                objControl.Value = FormatNumber(defaultValue, decimalNumber, TriState.True)
            End If

            controlValue = System.Convert.ToString(objControl.Value)
            objControl.Text = controlValue
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Method called in the leave event of text box control
    ''' </summary>
    ''' <param name="objControl"></param>
    ''' <param name="minimumValue">minimum value which can be entered into the control</param>
    ''' <param name="maximumValue">maximum value which can be entered into the control</param>
    ''' <param name="decimalNumber">Decimal place value to be set</param>
    ''' <param name="DefaultValue">Default value to be set for empty control</param>
    Public Sub TextControlLeave(ByVal objControl As TextBox, _
                                ByVal minimumValue As Object, _
                                ByVal maximumValue As Object, _
                                ByVal decimalNumber As Integer, _
                                ByVal DefaultValue As Object)
        Dim parsed As Boolean
        Dim value As Double
        Try
            'set text value in text box
            Dim digitAfterDecimal As Char
            Dim digitAfterDecimalPlusOne As Char
            Dim digitAfterDecimalPlusTwo As Char
            Dim location As Integer
            ' Parsing uses the invariant culture with NumberStyles.Float, so only "." separates
            ' decimals and group separators are rejected: "1,000" fails and falls back to the
            ' default.
            parsed = Double.TryParse(objControl.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value)
            ' Empty text equals Nothing in a VB string comparison; it and unparsable text such as
            ' "-" both become the formatted default, e.g. default 0 with two places gives "0.00".
            If Not parsed Or objControl.Text = Nothing Then
                objControl.Text = FormatInvariant(DefaultValue, decimalNumber)
            Else
                ' Out-of-range text is replaced by the formatted bound, e.g. minimum 1, text "0.5"
                ' and two places give "1.00"; the maximum is only tested once the minimum passes.
                If Convert.ToDouble(objControl.Text, CultureInfo.InvariantCulture) < Convert.ToDouble(minimumValue, CultureInfo.InvariantCulture) Then
                    objControl.Text = FormatInvariant(minimumValue, decimalNumber)
                Else
                    If Convert.ToDouble(objControl.Text, CultureInfo.InvariantCulture) > Convert.ToDouble(maximumValue, CultureInfo.InvariantCulture) Then
                        objControl.Text = FormatInvariant(maximumValue, decimalNumber)

                    Else
                        ' In-range text is rounded by editing its characters, so the typed digits
                        ' are kept as written. decimalNumber 1 means one place and any other value
                        ' is treated as two. A trailing point is padded: "12." becomes "12.0" or
                        ' "12.00".
                        If objControl.Text.LastIndexOf(".") = objControl.Text.Length - 1 Then
                            If decimalNumber = 1 Then
                                objControl.Text = objControl.Text & "0"
                            Else
                                objControl.Text = objControl.Text & "00"
                            End If
                        Else
                            ' Whole numbers get a point and zeros, e.g. "12" becomes "12.00" with
                            ' two places.
                            If Not objControl.Text.Contains(".") Then
                                If decimalNumber = 1 Then
                                    objControl.Text = objControl.Text & ".0"
                                Else
                                    objControl.Text = objControl.Text & ".00"
                                End If
                            Else
                                ' The point is not last here, so at least one digit follows it and
                                ' indexing location + 1 stays in range.
                                location = objControl.Text.IndexOf(".")
                                digitAfterDecimal = objControl.Text(location + 1)
                                If decimalNumber = 1 Then
                                    ' With one place, text with a single decimal digit such as
                                    ' "12.3" is left alone; otherwise the second digit decides
                                    ' rounding and any later digits are dropped unseen.
                                    If objControl.Text.Length - 1 > location + 1 Then
                                        digitAfterDecimalPlusOne = objControl.Text(location + 2)
                                        ' Comparing Chars by code makes this true for the digits 5
                                        ' to 9.
                                        If digitAfterDecimalPlusOne >= "5" Then
                                            ' A 9 cannot be raised in place, so the carry goes to
                                            ' the whole part: "12.96" rounds to 13 and becomes
                                            ' "13.0", and "-12.96" becomes "-13.0".
                                            If digitAfterDecimal = "9" Then
                                                objControl.Text = Math.Round(Convert.ToDouble(objControl.Text, CultureInfo.InvariantCulture), MidpointRounding.AwayFromZero).ToString(CultureInfo.InvariantCulture)
                                                objControl.Text = objControl.Text & ".0"
                                            Else
                                                ' Convert.ToInt16 on a Char yields its character
                                                ' code, so adding 1 and converting back gives the
                                                ' next digit: "12.36" turns its "3" into "4" and is
                                                ' cut to "12.4".
                                                objControl.Text = objControl.Text.Remove(location + 1, 1).Insert(location + 1, Convert.ToChar(Convert.ToInt16(digitAfterDecimal) + 1))
                                                objControl.Text = objControl.Text.Remove(location + 2)
                                            End If
                                        Else
                                            ' A second digit below 5 is truncated, e.g. "12.34"
                                            ' gives "12.3"; text like "-.04" leaves "-.0", which
                                            ' is replaced by the default.
                                            objControl.Text = objControl.Text.Remove(location + 2)
                                            If objControl.Text = "-.0" Then
                                                objControl.Text = FormatInvariant(DefaultValue, decimalNumber)
                                            End If
                                        End If
                                    End If
                                Else
                                    ' With two places, text with three or more decimal digits is
                                    ' rounded on the third; one or two digits skip to the padding
                                    ' below.
                                    If objControl.Text.Length - 1 > location + 2 Then
                                        digitAfterDecimalPlusOne = objControl.Text(location + 2)
                                        digitAfterDecimalPlusTwo = objControl.Text(location + 3)
                                        If digitAfterDecimalPlusTwo >= "5" Then
                                            If digitAfterDecimalPlusOne = "9" Then
                                                ' Both digits 9 carry into the whole part: "12.996"
                                                ' rounds to 13 and becomes "13.00".
                                                If digitAfterDecimal = "9" Then
                                                    objControl.Text = Math.Round(Convert.ToDouble(objControl.Text, CultureInfo.InvariantCulture), MidpointRounding.AwayFromZero).ToString(CultureInfo.InvariantCulture)
                                                    objControl.Text = objControl.Text & ".00"
                                                Else
                                                    ' Only the second digit is 9: it becomes 0, the
                                                    ' first digit is raised, and the text is cut to two
                                                    ' places, e.g. "12.396" gives "12.40".
                                                    objControl.Text = objControl.Text.Remove(location + 2, 1).Insert(location + 2, "0")
                                                    objControl.Text = objControl.Text.Remove(location + 1, 1).Insert(location + 1, Convert.ToDouble(digitAfterDecimal, CultureInfo.InvariantCulture) + 1)
                                                    objControl.Text = objControl.Text.Remove(location + 3)
                                                End If
                                            Else
                                                ' The second digit is raised through its character
                                                ' code and the rest dropped: "12.346" becomes "12.3"
                                                ' and then "12.35".
                                                objControl.Text = objControl.Text.Remove(location + 2)
                                                objControl.Text = objControl.Text.Insert(location + 2, Convert.ToChar(Convert.ToInt16(digitAfterDecimalPlusOne) + 1))
                                                If objControl.Text.Length - 1 > location + 3 Then
                                                    objControl.Text = objControl.Text.Remove(location + 3)
                                                End If
                                            End If
                                        Else
                                            ' A third digit below 5 is cut off, e.g. "12.344"
                                            ' gives "12.34".
                                            objControl.Text = objControl.Text.Remove(location + 3)
                                        End If
                                    End If
                                    ' A single decimal digit is padded, e.g. "12.3" becomes
                                    ' "12.30".
                                    If objControl.Text.Length - 1 = location + 1 Then
                                        objControl.Text = objControl.Text & "0"
                                    End If
                                    ' Text such as "-.001" truncates to "-.00" and is replaced by
                                    ' the default.
                                    If objControl.Text = "-.00" Then
                                        objControl.Text = FormatInvariant(DefaultValue, decimalNumber)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Method called in the key press event of text box control
    ''' </summary>
    ''' <param name="objControl">Control reference</param>
    ''' <param name="e">key press event argument</param>
    Public Sub TextControlKeyPress(ByVal objControl As TextBox, ByVal e As KeyPressEventArgs)
        Dim iStart As Int32
        Try
            iStart = objControl.SelectionStart

            ' Codes are ASCII: 45 is the minus sign, 46 the point, 8 backspace and 48 to 57 the
            ' digits. A minus passes only with the caret at the start; elsewhere it reaches the
            ' digit check below and is rejected because 45 is under 48.
            If Asc(e.KeyChar) = 45 And iStart = 0 Then
                'A Negative Sign should only be allowed only if it is the first character
                e.Handled = False
                Return
            End If
            If Asc(e.KeyChar) = 46 Then 'Decimal Pt
                ' With no selection, a second point is blocked. When the selection being typed
                ' over holds the point, a new point is allowed in its place; any other selection
                ' gets no second point either.
                If objControl.SelectedText = Nothing Then
                    If objControl.Text.Contains(".") Then
                        ' Setting Handled to True makes the TextBox discard the keystroke.
                        e.Handled = True
                    End If
                Else
                    If objControl.SelectedText.Contains(".") Then
                        e.Handled = False
                    ElseIf objControl.Text.Contains(".") Then
                        e.Handled = True
                    End If
                End If
            Else
                ' Backspace is the only control character let through; other control characters
                ' fall under 48 and are discarded.
                If Asc(e.KeyChar) = 8 Then
                    'ignore back space
                    e.Handled = False
                Else
                    'Ignore all alphabets, special characters and accept only numbers
                    If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while changing the value of the control." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Converts with the invariant culture, so a string argument must use "." as its separator,
    ''' then formats with "F" plus the place count: 7 with two places gives "F2" and "7.00".
    ''' </summary>
    Private Shared Function FormatInvariant(ByVal number As Object, ByVal decimalNumber As Integer) As String
        Return Convert.ToDouble(number, CultureInfo.InvariantCulture).ToString("F" & decimalNumber.ToString(CultureInfo.InvariantCulture), CultureInfo.InvariantCulture)
    End Function
#End Region

End Class
