' Shows a VT Mobile zeroing instruction dialog whose text depends on the mode string passed to the
' constructor. "Manual" shows disconnect-then-OK steps, and any other value shows the Test Guide
' pause/resume reminder. Loading the form clears the shared isReminderVisible flag, and the OK
' click sets it back to true. The OK click also increments the shared Counter, refreshes the
' owner, raises PauseResume only in "Automatic Reminder" mode, and then closes the form. Every
' handler logs any exception with its stack trace and rethrows it.
Imports Common
Imports System.Text
Imports System.Globalization
Imports System.Runtime.InteropServices

Public Class VTMobileZeroingMode
    ''' <summary>
    ''' Mode string kept from the constructor; read at load to pick the text, and again on OK to
    ''' decide whether PauseResume is raised.
    ''' </summary>
    Private selectMessages As [String]
    ''' <summary>
    ''' Shared by all instances and incremented once per OK click; nothing in this class resets it.
    ''' </summary>
    Public Shared Counter As Integer

    Private commonClassObject As PlugInConstants
    ''' <summary>
    ''' Starts true, becomes false as soon as any instance loads, and returns to true only through
    ''' the OK handler, so it stays false if the form closes another way.
    ''' </summary>
    Public Shared isReminderVisible As Boolean = True
    ''' <summary>
    ''' Raised from the OK handler before Close, and only when the mode is exactly "Automatic
    ''' Reminder".
    ''' </summary>
    Public Event PauseResume()

    Public Sub New(ByVal msg As String)

        ' Each catch logs the same text plus the stack trace and rethrows, so the creator still
        ' receives the failure.
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            selectMessages = msg
            commonClassObject = New PlugInConstants()

        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets the caption from the language set; nothing in this class calls it, so the caller must
    ''' invoke it to get a translated title.
    ''' </summary>
    Public Sub TitleTranslate()
        Me.Text = commonClassObject.LanguageSet.Translate("VTPlus", "20983::VT Mobile Zeroing")
    End Sub

    Private Sub VTMobileZeroingMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            isReminderVisible = False

            Dim tempBuilder As New StringBuilder()
            If selectMessages = "Manual" Then
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20981::Disconnect the connectors BOTH from the Low Pressure / Flow port"))
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20982::AND the High Pressure port on the VT Mobile side. "))
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20976::Click OK to zero."))
            Else
                ' The Test Guide's own reminder flag is cleared only in this branch, and the
                ' branch is taken for every mode other than "Manual", not just "Automatic
                ' Reminder".
                TestGuideScreen.IsReminderVisible = False
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20955::Zero Reminder: Disconnect the connectors BOTH from the Low Pressure / Flow "))
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20956::port and the High Pressure port on the VT Mobile side. Click Pause button "))
                tempBuilder.AppendLine(commonClassObject.LanguageSet.Translate("VTPlus", "20957::on the Test Guide to zero. Click Resume button once you have re-connected."))

            End If
            ' AppendLine ends each translated fragment with a newline, so the box shows three
            ' lines, split where the fragments split.
            rtbMessage.Text = tempBuilder.ToString()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Wired to BtnOK.Click despite the method name.
    ''' </summary>
    Private Sub BtnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Try

            Counter += 1


            ' Owner is null when the form was shown without an owner, so the refresh is skipped
            ' then.
            If Not Me.Owner Is Nothing Then
                Me.Owner.Refresh()
            End If

            ' With any other non-"Manual" string, the reminder text is shown but no event is
            ' raised.
            If selectMessages = "Automatic Reminder" Then
                RaiseEvent PauseResume()
            End If

            ' Set before Close so the flag already reads true when closing handlers run.
            isReminderVisible = True

            Me.Close()
        Catch ex As GasFlowAnalyzerException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As COMException
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        Catch ex As Exception
            LogClass.LogMessages(Me, "Exception while loading the WaveForm component." + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.StackTrace, EnumMessageType.ErrorLog)
            Throw
        End Try
    End Sub


End Class
