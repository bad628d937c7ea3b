Imports System.Runtime.InteropServices

''' <summary>
''' Holds the User32 declarations. Win32 SetParent returns the previous parent handle, and
''' IntPtr.Zero means the call failed.
''' </summary>
Friend NotInheritable Class NativeMethods
    ''' <summary>
    ''' <para>
    ''' A handle to the hWnd window and the new parent window.
    ''' If this parameter is NULL, the desktop window becomes the new parent window.
    ''' If this parameter is HWND_MESSAGE, the child window becomes a message-only window.
    ''' </para>
    ''' Parent of the newly assigned window
    ''' </summary>
    ''' <param name="childHandler">The hWnd form handler</param>
    ''' <param name="parentHandler">The hWnd parent form handler</param>
    ''' <returns>The hWnd of the new parent control.</returns>
    ''' <remarks>The function changes the parent of the child control</remarks>
    Friend Shared Function SetParent(ByVal childHandler As IntPtr,
                              ByVal parentHandler As IntPtr) _
        As IntPtr
        ' No User32 under Mono: both windows are managed controls, so the child control moves into the parent's.
        ' As User32, a parent that is the child itself or lies inside it changes nothing.
        Dim child As Control = Control.FromHandle(childHandler)
        Dim parent As Control = Control.FromHandle(parentHandler)
        If child Is Nothing OrElse parent Is child OrElse child.Contains(parent) Then Return IntPtr.Zero
        Dim previous As Control = child.Parent
        If TypeOf child Is Form Then CType(child, Form).TopLevel = False
        child.Parent = parent
        Return If(previous Is Nothing, IntPtr.Zero, previous.Handle)
    End Function

    ''' <summary>
    ''' The private constructor stops instances; only the shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub
End Class
