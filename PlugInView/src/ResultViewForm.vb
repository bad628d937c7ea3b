Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports PlugInDTO
Imports Common
Imports Graph
Imports System.Globalization
Imports AnsurLng


''' <summary>
''' Class Name  : ResultViewForm
'''
''' Description  : This is the form that will be shown for viewing Snapshot and Record.
'''                   It holds the graph creating functionality by making reference
'''                   of the GraphView user control.
''' </summary>
''' <remarks></remarks>
Public Class ResultViewForm

    ''' <summary>
    ''' This stays Nothing until ShowWindow runs, and DrawValues does nothing while it is Nothing.
    ''' </summary>
    Private graphDataVariable As IGraphData
    Private storeSettings As Boolean
    Private showStackValue As Boolean

    ''' <summary>
    ''' Reference to an instance of the common class PlugInConstants
    ''' </summary>
    ''' <remarks> </remarks>
    Private commonClassObject As PlugInConstants

    ''' <summary>
    ''' Reference to standard selected
    ''' </summary>
    ''' <remarks> </remarks>
    Public Shared standard As AnsurTypeLib.IStandard

    ''' <summary>
    ''' Property method to get the LimitApplied value from PlugInConstants
    ''' and store it in common class BETrendData
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Property LimitsApplied() As String
        Set(ByVal value As String)
            PlugInConstants.limitAppliedValue = value
            BETrendData.LimitsApplied = PlugInConstants.limitAppliedValue
        End Set
        Get
            ' The getter also copies the value into BETrendData, which keeps the two stores in
            ' step even if limitAppliedValue was changed directly.
            BETrendData.LimitsApplied = PlugInConstants.limitAppliedValue
            Return PlugInConstants.limitAppliedValue
        End Get
    End Property

    ''' <summary>
    ''' Creates a user control and sets the data to it.
    ''' This user  control handles the drawing of information.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DrawValues()
        Try
            If Not graphDataVariable Is Nothing Then

                If graphDataVariable.GraphType = GraphType.Trend3AxesType Then
                    Dim browseBetrendData As BETrendParameter
                    ' A Trend3AxesType graph must be a BETrendParameter, or CType throws. The
                    ' shared standard has to be set before ShowWindow is called.
                    browseBetrendData = CType(graphDataVariable, BETrendParameter)
                    browseBetrendData.SelectStandard(standard)
                End If
                resultGraphView.CreatePipeLine(graphDataVariable, 0, False, showStackValue, True, PlugInConstants.limitAppliedValue)
            End If
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes an error message to the log.
    ''' </summary>
    ''' <param name="text">The text that has to be logged in the text file</param>
    ''' <param name="exception">The exception message</param>
    ''' <remarks>called from DrawValues()</remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            Dim msg As New StringBuilder
            msg.AppendLine(text)
            msg.AppendLine(DateTime.Now.ToString(CultureInfo.CurrentCulture))
            msg.AppendLine(exception)
            LogClass.LogMessages(Me, msg.ToString(), EnumMessageType.Error)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Handles the translation of the text displayed in the form.
    ''' </summary>
    ''' <param name="text">Text to be translated</param>
    ''' <returns>The translated text</returns>
    ''' <remarks></remarks>
    Private Function Translate(ByVal text As String) As String
        Try
            ' Translate returns Nothing if the constructor failed before setting
            ' commonClassObject. The title then shows the bracket text with no label.
            If Not commonClassObject Is Nothing Then
                Return commonClassObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' This method will set the selected values in the DTO object.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try

            ' True keeps the user's settings when the pipeline is destroyed, while Cancel passes
            ' False. Only the flag for the shown graph type changes, and the other flags keep
            ' their values.
            storeSettings = True


            ' This depends on the graph view's GraphData being set. The designer leaves it
            ' Nothing.
            If resultGraphView.GraphData.GraphType = GraphType.Snapshot Then

                PlugInConstants.IsResultSnapshot = True
            End If
            If resultGraphView.GraphData.GraphType = GraphType.Record Then
                PlugInConstants.IsResultRecordOption = True

            End If
            If resultGraphView.GraphData.GraphType = GraphType.Trend3AxesType Then
                PlugInConstants.IsResultTrend = True

            End If
            resultGraphView.DestroyPipeline(storeSettings)
            ' After Dispose the form cannot be shown again, so a new instance is needed for each
            ' result.
            Me.Close()
            Me.Dispose()

        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' This method will set the not selected values in the DTO object.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            storeSettings = False

            ' Canceling result snapshot
            If resultGraphView.GraphData.GraphType = GraphType.Snapshot Then
                PlugInConstants.IsResultSnapshot = False

            End If
            ' Canceling result recordoption
            If resultGraphView.GraphData.GraphType = GraphType.Record Then
                PlugInConstants.IsResultRecordOption = False
            End If
            ' Canceling result trend
            If resultGraphView.GraphData.GraphType = GraphType.Trend3AxesType Then
                PlugInConstants.IsResultTrend = False
            End If

            resultGraphView.DestroyPipeline(storeSettings)
            Me.Close()
            Me.Dispose()

        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub


    Private Sub ResultViewForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' PRQA S 3208 2
        Dim GResourceLocator As DVP_Resources.GResourceLocator
        GResourceLocator = New DVP_Resources.GResourceLocatorClass()
        ' PRQA S 3208 3
        Me.Icon = System.Drawing.Icon.FromHandle(New IntPtr(GResourceLocator.RES_LoadIcon(DVP_Resources.EIconResourceID__.ID_DVPLOGO16_H).Handle))
    End Sub

    ''' <summary>
    ''' Handles the buttons placed in the form when the form is resized.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ResultViewForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Try
            With btnCancel
                ' Cancel is anchored 120 twips (8 pixels at 15 twips per pixel) from the right and
                ' bottom client edges. For the designer size of 676 x 322 with a 75 x 23 button
                ' this gives 10140 - 1125 - 120 = 8895 twips, or X 593, and 4830 - 345 - 120 =
                ' 4365 twips, or Y 291. Cancel must be placed first because OK and the graph are
                ' positioned from it.
                .SetBounds(CInt(Support.TwipsToPixelsX(Support.PixelsToTwipsX(ClientRectangle.Width) - Support.PixelsToTwipsX(.Width) - 120)), CInt(Support.TwipsToPixelsY(Support.PixelsToTwipsY(ClientRectangle.Height) - Support.PixelsToTwipsY(.Height) - 120)), 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                ' OK is offset by Cancel's width, not its own, so it lands at 593 - 75 - 8 = 510
                ' only while both buttons stay the same width. It shares Cancel's Top.
                btnOk.SetBounds(CInt(Support.TwipsToPixelsX(Support.PixelsToTwipsX(.Left) - Support.PixelsToTwipsX(.Width) - 120)), .Top, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
                ' The graph takes the full client width and stops 120 twips above the buttons,
                ' giving a height of 291 - 8 = 283 for the designer size.
                resultGraphView.SetBounds(0, 0, Me.ClientRectangle.Width, CInt(Support.TwipsToPixelsY(Support.PixelsToTwipsY(.Top) - 120)))
            End With
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Creates a user control and sets the data to it.
    ''' This user  control handles the drawing of information.
    ''' </summary>
    ''' <param name="graphData">Has a list of complete information that has to be displayed in  graph form.</param>
    ''' <param name="stackDisplay"></param>
    ''' <remarks></remarks>
    Public Sub ShowWindow(ByVal graphData As IGraphData, ByVal stackDisplay As Boolean, ByVal testId As Long)
        Try
            graphDataVariable = graphData
            ' Each showing starts with settings not stored until OK is pressed.
            storeSettings = False
            ' The result is stacked when either the saved setting or the caller asks for it.
            If Not graphData.Settings.ShowStacked Then  ' Auto=0 / user setting off=1
                If Not stackDisplay Then
                    showStackValue = False
                Else   ' Only 1 curve =2 / more than one curve=3
                    showStackValue = True
                End If
            Else
                showStackValue = True  ' stacked
            End If
            'Set the form Results Title text based on graphtype

            If graphDataVariable.GraphType = GraphType.Record Then

                Me.Text = graphDataVariable.Title
                Me.Text = Me.Text & " [ " & Translate("20330::Record") & " ] "

            ElseIf graphDataVariable.GraphType = GraphType.Snapshot Then

                Me.Text = graphDataVariable.Title
                Me.Text = Me.Text & " [ " & Translate("20825::Snapshot") & " ] "
            Else
                Me.Text = graphDataVariable.Title
                Me.Text = Me.Text & " [ " & Translate("20830::Trend") & " ] "

            End If

            resultGraphView.CursorVisible = True
            resultGraphView.TestIDExecuting = testId
            DrawValues()

            resultGraphView.LoadUsercontrols()

            'Change to traslate information in Graph Control dialog
            resultGraphView.RefreshTitle()
            'Change to traslate information in Graph Control dialog
            resultGraphView.LoadButtonText(graphData.Settings.ShowCursor)
        Catch ex As COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Initialises the controls in the form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Try
            InitializeComponent()
            commonClassObject = New PlugInConstants()
        Catch ex As COMException
            LogError("Exception while initialising the controls.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while initialising the controls.", ex.StackTrace)
            Throw
        End Try
    End Sub

    Private Sub ResultViewForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Modifier keys sit in the high word of KeyData, so dividing by &H10000 moves them down to
        ' the low bits.
        Dim Shift As Short = e.KeyData \ &H10000
        ' Any error raised by the Cancel handler, including its rethrow, is swallowed here.
        On Error Resume Next

        ' 27 is the Escape key code. Escape runs the same cleanup as the Cancel button.
        If KeyCode = 27 Then
            Call btnCancel_Click(btnCancel, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' This will disable the close of the current form by clicking X.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            'Disable the Form close by Exit 
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    Public Function GraphControl() As System.Windows.Forms.Control
        Return resultGraphView
    End Function
End Class
