Imports System.Windows.Forms

''' <summary>
''' Result view. TreeNodeControl hands the presenter the TreeView itself, so any change must run on
''' the thread that created the control, as Windows Forms requires. ResultForm is typed Object and
''' must be cast before use.
''' </summary>
Public Interface IResultView

    ''' <summary>
    ''' Expose Comments Box property to the presenter.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Comments() As String

    ''' <summary>
    ''' Expose treenodecontrol property to the presenter.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property TreeNodeControl() As TreeView


    ''' <summary>
    ''' Expose importing form property
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ResultForm() As Object


End Interface
