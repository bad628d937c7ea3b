Imports AnsurTypeLib
Imports PlugInPresenter
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' The dialog the host shows for a test element's result: the result's trends, snapshots and
''' recordings as a tree whose check boxes choose what the report prints, and the result's
''' comments. Double-clicking a graph entry shows it in ResultViewForm. The result presenter
''' (001) makes it, sets CustomControl to the view itself and hands the result to Initialize1.
''' </summary>
Public Class ResultView
    Implements ICustomControl, IDialog, IResultView

    Private resultViewPresenterObject As ResultViewPresenter
    Private callBackObject As ICallBack
    Private ICustomControlObject As ICustomControl
    Private resultFormObject As Object
    Private isLocked As Boolean
    Private docked As Boolean

    Public Sub New()
        InitializeComponent()
        resultViewPresenterObject = New ResultViewPresenter(Me)
    End Sub

#Region "Properties"

    Public Property CustomControl() As ICustomControl
        Get
            Return ICustomControlObject
        End Get
        Set(ByVal value As ICustomControl)
            ICustomControlObject = value
        End Set
    End Property

    Public Property StackValueDisplay() As Boolean
        Get
            Return resultViewPresenterObject.StackValueDisplay
        End Get
        Set(ByVal value As Boolean)
            resultViewPresenterObject.StackValueDisplay = value
        End Set
    End Property

    Public Property TestElementID() As Long
        Get
            Return resultViewPresenterObject.TestElementId
        End Get
        Set(ByVal value As Long)
            resultViewPresenterObject.TestElementId = value
        End Set
    End Property

    Public Property Comments() As String Implements IResultView.Comments
        Get
            Return txtComments.Text
        End Get
        Set(ByVal value As String)
            txtComments.Text = value
        End Set
    End Property

    Public Property TreeNodeControl() As TreeView Implements IResultView.TreeNodeControl
        Get
            Return tvResult
        End Get
        Set(ByVal value As TreeView)
            tvResult = value
        End Set
    End Property

    ''' <summary>
    ''' ResultViewForm disposes itself when it closes, so a new one is made, and shown, for the
    ''' next graph.
    ''' </summary>
    Public Property ResultForm() As Object Implements IResultView.ResultForm
        Get
            If resultFormObject Is Nothing OrElse resultFormObject.IsDisposed Then
                resultFormObject = New ResultViewForm()
                resultFormObject.Show()
            End If
            Return resultFormObject
        End Get
        Set(ByVal value As Object)
            resultFormObject = value
        End Set
    End Property

    Public Property CallBack() As ICallBack Implements ICustomControl.CallBack
        Get
            Return callBackObject
        End Get
        Set(ByVal value As ICallBack)
            callBackObject = value
        End Set
    End Property

    Public ReadOnly Property hWnd() As Integer Implements ICustomControl.hWnd, IDialog.hWnd
        Get
            Return Me.Handle.ToInt32()
        End Get
    End Property

    Public Property Locked() As Boolean Implements ICustomControl.Locked
        Get
            Return isLocked
        End Get
        Set(ByVal value As Boolean)
            isLocked = value
        End Set
    End Property

    Public Shadows Property Visible() As Boolean Implements ICustomControl.Visible, IDialog.Visible
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal value As Boolean)
            MyBase.Visible = value
        End Set
    End Property

#End Region

#Region "ICustomControl Members"

    ''' <summary>
    ''' Fills the tree and the comments from the result.
    ''' </summary>
    Public Sub Initialize(ByVal vInData As Object) Implements ICustomControl.Initialize
        resultViewPresenterObject.LoadUserControls(vInData)
    End Sub

    Public Shadows Sub Refresh() Implements ICustomControl.Refresh
        MyBase.Refresh()
    End Sub

    Public Sub SetFocus() Implements ICustomControl.SetFocus
        tvResult.Focus()
    End Sub

#End Region

#Region "IDialog Members"

    Public Shadows Sub Dock(ByVal hWndParent As Integer) Implements IDialog.Dock
        If hWndParent <> 0 Then
            NativeMethods.SetParent(CType(hWnd, IntPtr), CType(hWndParent, IntPtr))
            docked = True
        End If
    End Sub

    Public Shadows Sub Hide() Implements IDialog.Hide
        MyBase.Visible = False
    End Sub

    Public Sub Initialize1(ByVal vInData As Object) Implements IDialog.Initialize
        If ICustomControlObject IsNot Nothing Then ICustomControlObject.Initialize(vInData)
    End Sub

    Public ReadOnly Property IsDocked() As Boolean Implements IDialog.IsDocked
        Get
            Return docked
        End Get
    End Property

    Private Property IDialog_CallBack() As ICallBack Implements IDialog.CallBack
        Get
            Return callBackObject
        End Get
        Set(ByVal value As ICallBack)
            callBackObject = value
        End Set
    End Property

    Private Property IDialog_Locked() As Boolean Implements IDialog.Locked
        Get
            Return ICustomControlObject.Locked
        End Get
        Set(ByVal value As Boolean)
            ICustomControlObject.Locked = value
        End Set
    End Property

    Public Shadows Sub Move(ByVal rLeft As Single, ByVal rTop As Single, ByVal rWidth As Single, ByVal rHeight As Single) Implements IDialog.Move
        Me.SetBounds(CInt(VB6.TwipsToPixelsX(rLeft)), CInt(VB6.TwipsToPixelsY(rTop)), CInt(VB6.TwipsToPixelsX(rWidth)), CInt(VB6.TwipsToPixelsY(rHeight)))
    End Sub

    Public Sub Refresh2() Implements IDialog.Refresh
        ICustomControlObject.Refresh()
    End Sub

    Public Sub SetFocus1() Implements IDialog.SetFocus
        ICustomControlObject.SetFocus()
    End Sub

    Public Shadows Sub Show(Optional ByVal lMode As Integer = 0) Implements IDialog.Show
        MyBase.Visible = True
    End Sub

    Public Sub Undock() Implements IDialog.Undock
        docked = False
    End Sub

    Public Sub Unload() Implements IDialog.Unload
        If resultFormObject IsNot Nothing Then resultFormObject.Dispose()
    End Sub

#End Region

    Private Sub tvResult_AfterCheck(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles tvResult.AfterCheck
        resultViewPresenterObject.NodeChecked(e.Node, isLocked)
    End Sub

    Private Sub tvResult_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvResult.DoubleClick
        resultViewPresenterObject.NodeDoubleClick(isLocked)
    End Sub
End Class
