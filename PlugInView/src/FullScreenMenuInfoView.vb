' Shows the title, comment, time span and sampling details of a snapshot, record or trend graph
' inside a frame, and writes edits of the title and comment back to that graph. LoadUsercontrols
' sets the translated labels and creates commonClassObj, which Show, SetCaption and SetTrendTexts
' later read, so it has to run first. Show stores the graph and its bookmark in fields that the
' focus handlers and UpdateLastSample use afterwards. The edit checkbox and BeginEdit/StopEdit
' switch both text boxes between read-only display and editing. Leaving a modified box copies its
' text into the graph, and for the title also raises TitleChanged.
Imports PlugInPresenter.Utils
Imports PlugInPresenter.Ansur
Imports PlugInPresenter.Logging
Imports PlugInDTO
Imports PlugInPresenter
Imports PlugInDTO.Enums
Imports DAS = DeviceAccess.DeviceAccessHelper
Imports Graph

Public Class FullScreenMenuInfoView

    ''' <summary>
    ''' Raised from txtTitle_LostFocus with the bookmark that was last passed to Show.
    ''' </summary>
    Public Event TitleChanged(ByVal ItemBookmark As Long, ByVal NewTitle As String)

    ''' <summary>
    ''' Created in LoadUsercontrols and used only for its LanguageSet, to look up every caption and
    ''' unit text.
    ''' </summary>
    Private commonClassObj As Common.PlugInConstants
    ''' <summary>
    ''' The graph most recently passed to Show, cast to BEWaveformData or BETrendData according to
    ''' its ParentType.
    ''' </summary>
    Private gdpParent As Graph.IGraphDataParent
    Private sourceBookmark As Long

#Region "Properties"



    ''' <summary>
    ''' Untyped and write-only, and it only toggles the frame; Show sets the frame back to enabled
    ''' each time it loads a graph.
    ''' </summary>
    Public WriteOnly Property Enabled()
        Set(ByVal value)
            Me.fraInformation.Enabled = value
        End Set
    End Property


#End Region

#Region "Methods"
    Public Sub LoadUsercontrols()

        Try
            commonClassObj = New Common.PlugInConstants
            Dim languageSet As AnsurLng.CLanguageSet = commonClassObj.LanguageSet
            lblTitle.Text = languageSet.Translate("VTPlus", "20805::Title:")
            lblComment.Text = languageSet.Translate("VTPlus", "20806::Comment:")
            lblStartTime.Text = languageSet.Translate("VTPlus", "20807::Start Time:")
            lblEndTime.Text = languageSet.Translate("VTPlus", "20808::Last Sampling:")
            lblInterval.Text = languageSet.Translate("VTPlus", "20810::Interval:")
            lblSamples.Text = languageSet.Translate("VTPlus", "20811::Samples:")
            chkEdit.Text = languageSet.Translate("VTPlus", "20799::Edit")
            ' Only drops the local reference; commonClassObj keeps the language set for later
            ' lookups.
            languageSet = Nothing
        Catch ex As Exception
            Throw
        End Try

 
    End Sub
    Public Sub UpdateLastSample()
        ' Errors are suppressed, so calling this before Show or for a non-trend graph just leaves
        ' the texts unchanged.
        On Error Resume Next
        SetTrendTexts()
    End Sub

    Public Sub BeginEdit()
        ' Setting chkEdit.Checked to True below fires chkEdit_CheckedChanged, which calls
        ' BeginEdit again. That second call sets Checked to a value it already has, so no further
        ' event fires and the recursion stops after one level.
        If Visible Then
            '''''' Title
            With txtTitle
                .ReadOnly = False
                .BackColor = Color.White
                .ForeColor = Color.Black
                .Focus()
                TextSelected(txtTitle)
            End With

            '''''' Comment
            With txtComment
                .ReadOnly = False
                .BackColor = Color.White
                .ForeColor = Color.Black
            End With

            chkEdit.Checked = True

            BringToFront()

        End If
    End Sub

    Public Sub Clear()
        ' Checked = False may fire the handler and run StopEdit a second time, which changes
        ' nothing more. The samples box and its label are left as they are.
        StopEdit()
        chkEdit.Checked = False

        txtTitle.Text = Nothing
        txtComment.Text = Nothing
        txtStartTime.Text = Nothing
        txtEndTime.Text = Nothing
        txtInterval.Text = Nothing
        txtInterval.Visible = False
        lblInterval.Visible = False
    End Sub

    Public Sub Show(ByVal igdp As Graph.IGraphDataParent, ByVal iSourceBookmark As Long)
        ' If LoadUsercontrols has not run, the failed language lookups are skipped by this handler
        ' and the other fields are still filled.
        On Error Resume Next

        ' A Nothing graph leaves every field, the stored graph and the bookmark unchanged.
        If igdp IsNot Nothing Then
            Dim strInterval As String

            gdpParent = igdp


            ' SetCaption reads gdpParent, so it must come after the assignment above.
            SetCaption()
            chkEdit.Checked = False

            sourceBookmark = iSourceBookmark
            Select Case igdp.ParentType
                Case GraphType.Snapshot
                    With CType(gdpParent, BEWaveformData)
                        txtTitle.Text = .Title
                        ' Clearing Modified means the LostFocus handlers only write back text the
                        ' user actually typed after this load.
                        txtTitle.Modified = False

                        txtComment.Text = .Comment
                        txtComment.Modified = False

                        txtStartTime.Text = SecondsToTimeString(.StartTime)
                        txtEndTime.Text = SecondsToTimeString(.EndTime)

                        txtInterval.Visible = False
                        lblInterval.Visible = False
                        lblSamples.Visible = False
                        txtSamples.Visible = False

                    End With
                Case GraphType.Record
                    With CType(gdpParent, BEWaveformData)
                        txtTitle.Text = .Title
                        txtTitle.Modified = False

                        txtComment.Text = .Comment
                        txtComment.Modified = False

                        ' Records show RecordStartTime where snapshots use StartTime. The interval
                        ' and samples rows are hidden for both kinds.
                        txtStartTime.Text = SecondsToTimeString(.RecordStartTime)
                        txtEndTime.Text = SecondsToTimeString(.EndTime)

                        txtInterval.Visible = False
                        lblInterval.Visible = False
                        lblSamples.Visible = False
                        txtSamples.Visible = False

                    End With
                Case GraphType.Trend
                    With CType(gdpParent, BETrendData)
                        ' Relies on gdpParent already being set above and fills the start, end and
                        ' sample count texts.
                        SetTrendTexts()

                        txtTitle.Text = .Title
                        txtTitle.Modified = False

                        txtComment.Text = .Comment
                        txtComment.Modified = False


                        ' Chooses the singular unit text only for exactly 1. For example, an
                        ' interval of 5 gives "5 " followed by the plural translation.
                        If .Interval = 1 Then
                            strInterval = commonClassObj.LanguageSet.Translate("VTPlus", "20812::Second")
                        Else
                            strInterval = commonClassObj.LanguageSet.Translate("VTPlus", "20813::Seconds")
                        End If
                        txtInterval.Text = CStr(.Interval) & " " & strInterval
                        txtInterval.Visible = True
                        lblInterval.Visible = True
                        lblSamples.Visible = True
                        txtSamples.Visible = True


                    End With

            End Select

            fraInformation.Enabled = True

        End If
    End Sub

    Private Sub SetTrendTexts()
        On Error Resume Next
        Dim strNA As String

        If gdpParent IsNot Nothing Then
            If gdpParent.ParentType = GraphType.Trend Then
                With CType(gdpParent, BETrendData)
                    ' When BpmHasChanged is False, all three boxes show the same translated
                    ' placeholder instead of times and a count.
                    If .BpmHasChanged Then
                        txtStartTime.Text = SecondsToTimeString(.StartTime)
                        txtEndTime.Text = SecondsToTimeString(.EndTime)
                        txtSamples.Text = CStr(.Count)
                    Else
                        strNA = commonClassObj.LanguageSet.Translate("VTPlus", "00000::NA")
                        txtStartTime.Text = strNA
                        txtEndTime.Text = strNA
                        txtSamples.Text = strNA
                    End If


                End With
            End If
        End If
    End Sub

    Private Sub SetCaption()
        Dim Caption As String = ""
        ' A ParentType outside these three cases leaves Caption empty, so the frame reads " " plus
        ' the Details text.
        Select Case gdpParent.ParentType
            Case GraphType.Trend
                Caption = commonClassObj.LanguageSet.Translate("VTPlus", "20830::Trend")
            Case GraphType.Snapshot
                Caption = commonClassObj.LanguageSet.Translate("VTPlus", "20825::Snapshot")
            Case GraphType.Record
                Caption = commonClassObj.LanguageSet.Translate("VTPlus", "20701::Record")
        End Select

        fraInformation.Text = Caption & " " & commonClassObj.LanguageSet.Translate("VTPlus", "20843::Details")
    End Sub

    Private Sub StopEdit()
        With txtTitle
            .ReadOnly = True
            ' Read-only display draws white text on the control's own background, as opposed to
            ' the black-on-white look that BeginEdit sets.
            .BackColor = Me.BackColor
            .ForeColor = Color.White
        End With

        '''''' Comment
        With txtComment
            .ReadOnly = True
            .BackColor = Me.BackColor
            .ForeColor = Color.White
        End With
    End Sub

    Private Sub chkEdit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEdit.CheckedChanged
        If chkEdit.Checked = True Then
            BeginEdit()
        Else
            StopEdit()
        End If
    End Sub

#Region "Triggers toolstrip events"

    Private Sub txtComment_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.GotFocus
        TextSelected(txtComment)
    End Sub

    Private Sub txtComment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComment.KeyDown
        ' Ctrl+Shift+A selects the whole comment through TextSelected.
        If e.Shift And e.Control Then
            If e.KeyValue = Asc("A") Then
                TextSelected(txtComment)
            End If
        End If
    End Sub

    Private Sub txtComment_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComment.LostFocus

        On Error Resume Next
        With txtComment
            If .Modified Then
                Select Case gdpParent.ParentType
                    Case GraphType.Snapshot
                        CType(gdpParent, BEWaveformData)._Comment = .Text
                    Case GraphType.Record
                        CType(gdpParent, BEWaveformData)._Comment = .Text
                    Case GraphType.Trend
                        CType(gdpParent, BETrendData)._Comment = .Text
                        ' Only the Trend branch clears Modified. For snapshots and records the
                        ' text is written again on every later loss of focus until Show resets the
                        ' flag.
                        .Modified = False
                End Select

            End If
        End With
    End Sub

    Private Sub txtTitle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTitle.KeyDown
        If e.Shift And e.Control Then
            If e.KeyValue = Asc("A") Then
                TextSelected(txtTitle)
            End If
        End If
    End Sub

    Private Sub txtTitle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.LostFocus

        On Error Resume Next
        With txtTitle
            If .Modified Then
                Select Case gdpParent.ParentType
                    Case GraphType.Snapshot
                        CType(gdpParent, BEWaveformData)._Title = .Text

                    Case GraphType.Record
                        CType(gdpParent, BEWaveformData)._Title = .Text

                    Case GraphType.Trend
                        CType(gdpParent, BETrendData)._Title = .Text
                        .Modified = False
                End Select

                ' Raised for every graph type whenever Modified was set. For snapshots and records
                ' Modified stays True, so the event repeats on each later loss of focus.
                RaiseEvent TitleChanged(sourceBookmark, txtTitle.Text)

            End If
        End With
    End Sub

    Public Sub TextSelected(ByVal txtCtrl As TextBox)
        On Error Resume Next
        With txtCtrl
            .SelectionStart = 0
            ' Len of an empty text is 0, which yields an empty selection.
            .SelectionLength = Len(.Text)
        End With

    End Sub

#End Region
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Renders a second count as three two-digit groups joined by colons, taking the absolute value
    ''' so the sign is lost.
    ''' </summary>
    Private Function SecondsToTimeString(ByVal iSeconds As Integer) As String

        On Error Resume Next
        Dim iTempB As Integer
        Dim iTempA As Integer
        Dim iloopCondition As Integer
        Dim sString As String = ""

        iTempB = 0
        iTempA = 0

        iTempA = Math.Abs(iSeconds)
        iloopCondition = 1

        Do Until iloopCondition > 3
            ' Each pass adds the remainder mod 60 to the front. For example, 3725 gives "05", then
            ' "02:05" with 62 left, then "01:02:05" with 1 left.
            sString = Format(iTempA Mod 60, "00") & sString
            ' Only the first two groups get a leading colon, so the result has no colon at its
            ' start. The third group is also reduced mod 60.
            If iloopCondition < 3 Then

                sString = ":" & sString

            End If

            iTempA = iTempA \ 60

            iloopCondition = iloopCondition + 1
        Loop
        Return sString

    End Function


End Class
