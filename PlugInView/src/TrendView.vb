' Collects a trend description and a sampling interval in seconds, then raises StartNewTrend when
' OK is clicked. The host calls LoadUsercontrols to translate captions, then Initialize to fill
' the title and choose whether the interval field shows. It also calls trendStartFrom to record
' the origin, which is passed back with the event. Key handlers limit the interval box to digits
' and backspace, and focus handlers select the whole text so typing replaces it.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports Common

Public Class TrendView

    ''' <summary>
    ''' Raised only from btnOk_Click, with the interval as the integer conversion of the interval
    ''' box text and the origin last stored by trendStartFrom.
    ''' </summary>
    Public Event StartNewTrend(ByVal Description As String, ByVal iInterval As Integer, ByVal startTrendFrom As String)

    ''' <summary>
    ''' Created in LoadUsercontrols and used there only for its language set.
    ''' </summary>
    Private commonClassObj As Common.PlugInConstants
    Private closed As Boolean
    ''' <summary>
    ''' Backing field for IsAutomaticTrendEnabled.
    ''' </summary>
    Dim isAutomaticTrend As Boolean
    ''' <summary>
    ''' Set only through trendStartFrom and sent unchanged as the event's third argument; it stays
    ''' Nothing until that call.
    ''' </summary>
    Dim trendStartedFrom As String 'specifies if trend is started from Menu Bar or Toolbar

#Region " Event Handlers "
    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Translates the captions that have a language key.
    ''' </summary>
    Public Sub LoadUsercontrols()
        ' A new constants object is built on each call, so every call translates the captions
        ' again.
        commonClassObj = New Common.PlugInConstants()
        With commonClassObj.LanguageSet
            lblSamplingIntervalSeconds.Text = .Translate("VTPlus", "20813::Seconds")
            btnOk.Text = .Translate("VTPlus", "20258::OK")
            btnCancel.Text = .Translate("VTPlus", "20259::Cancel")
        End With
    End Sub

    ''' <summary>
    ''' The title is fully selected so the first keystroke overwrites it. When isBreadthChecked is
    ''' True, the interval controls are hidden and the box text is left as it was, so OK still
    ''' converts the earlier value. Example: Initialize("Flow", False, 30) shows the box holding
    ''' "30".
    ''' </summary>
    Sub Initialize(ByVal SuggestedTitle As String, ByVal isBreadthChecked As Boolean, ByVal SamplingSeconds As Integer)
        txtDescription.Text = SuggestedTitle
        TextSelected(txtDescription)
        If isBreadthChecked Then
            'Hide Sampling Interval Text Box
            lblSamplingInterval.Visible = False
            lblSamplingIntervalSeconds.Visible = False
            txtInterval.Visible = False
        Else
            lblSamplingInterval.Visible = True
            lblSamplingIntervalSeconds.Visible = True
            txtInterval.Visible = True
            txtInterval.Text = SamplingSeconds.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Selects from position 0 for the full text length, so the whole contents are highlighted;
    ''' empty text gives length 0 and no selection.
    ''' </summary>
    Public Sub TextSelected(ByVal txtCtrl As TextBox)
        Try
            With txtCtrl
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With

        Catch GFAEx As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & GFAEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch cexp As COMException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch Ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & Ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Declared without an As clause, so it returns Object. A key code is kept if it is a digit or
    ''' backspace (code 8), and 0 is returned otherwise. Example: 53 ("5") is found and kept, while
    ''' 65 ("A") yields 0.
    ''' </summary>
    Public Function ValidateNumChr(ByVal iChr As Integer)
        Try
            If InStr("0123456789" & Chr(8), Chr(iChr)) = 0 Then
                iChr = 0
            End If

            ValidateNumChr = iChr
        Catch GFAEx As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & GFAEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch cexp As COMException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch Ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & Ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Function

    Public Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Fires when OK is enabled and the control is visible, or whenever automatic trending
            ' is on, even while hidden.
            If (btnOk.Enabled And Visible) Or IsAutomaticTrendEnabled = True Then
                ' CInt throws on empty or non-numeric interval text, and the catch blocks below
                ' log the stack trace and rethrow.
                RaiseEvent StartNewTrend(txtDescription.Text, CInt(txtInterval.Text), trendStartedFrom)
                ' The description is cleared after the event so the next trend starts blank.
                txtDescription.Text = Nothing
            End If
        Catch GFAEx As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & GFAEx.StackTrace, EnumMessageType.Error)
            Throw
        Catch cexp As COMException
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & cexp.StackTrace, EnumMessageType.Error)
            Throw
        Catch Ex As Exception
            LogClass.LogMessages(Me, "Exception while initializing Trend user control components & functionalities." & DateTime.Now.ToString(CultureInfo.CurrentCulture) & "\n " & Ex.StackTrace, EnumMessageType.Error)
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Read by btnOk_Click to let OK raise the event without visibility.
    ''' </summary>
    Property IsAutomaticTrendEnabled() As Boolean
        Get
            Return isAutomaticTrend
        End Get

        Set(ByVal value As Boolean)
            isAutomaticTrend = value
        End Set
    End Property

    Public Sub trendStartFrom(ByVal startTrendFrom As String)
        trendStartedFrom = startTrendFrom
    End Sub
    ''' <summary>
    ''' Only hides the control; both text boxes keep their contents.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Visible = False
    End Sub

    Private Sub txtDescription_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.GotFocus
        TextSelected(txtDescription)
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        ' Enter (13) enables OK and Escape (27) enables Cancel; neither key clicks a button.
        If e.KeyChar = Chr(13) Then
            btnOk.Enabled = True
        ElseIf e.KeyChar = Chr(27) Then
            btnCancel.Enabled = True
        End If
    End Sub
    Private Sub txtInterval_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.GotFocus
        TextSelected(txtInterval)
    End Sub
    Private Sub txtInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInterval.KeyPress
        If e.KeyChar = Chr(13) Then
            btnOk.Enabled = True
        ElseIf e.KeyChar = Chr(27) Then
            btnCancel.Enabled = True
        Else
            ' Any other key goes through ValidateNumChr, so a rejected key is replaced by
            ' character 0.
            e.KeyChar = Chr(ValidateNumChr(Asc(e.KeyChar)))
        End If
    End Sub
    Private Sub txtInterval_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterval.TextChanged
        Dim Interval As Integer
        ' Val reads leading numeric characters, so "12ab" gives 12.
        Interval = Val(txtInterval.Text)
    End Sub
#End Region


End Class
