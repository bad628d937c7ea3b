''' <summary>
''' Shows a help window that explains how to find the device's COM port and install the VT305 USB
''' driver, with every text fetched through the shared language set when the form loads. A link
''' label launches the Device Manager console, and the resulting Process is kept in a field so that
''' the next click, or the closing of the form, can dispose it. The link's tooltip is filled on each
''' hover rather than at load. The form closes through the OK button or the window itself, and the
''' FormClosed handler then releases the process handle and the tooltip.
''' </summary>
Public Class HelpForm
    ''' <summary>
    ''' Shared constants object whose LanguageSet supplies every translated string on this form,
    ''' always looked up under the "VTPlus" section.
    ''' </summary>
    Dim commonClassObject As New Common.PlugInConstants()
    ''' <summary>
    ''' Becomes True once a Device Manager launch returns without throwing, and nothing on this form
    ''' sets it back to False.
    ''' </summary>
    Dim IsComputerManagerStarted As Boolean
    ''' <summary>
    ''' Starts as an unstarted Process, so the Dispose calls have an object on the first click and
    ''' on close. After a click it holds whatever Process.Start returned, which can be Nothing,
    ''' hence the IsNot Nothing checks.
    ''' </summary>
    Dim ComputerManager As New Process()
    ''' <summary>
    ''' Created with the form and disposed in FormClosed. Its text is attached only when the link is
    ''' hovered.
    ''' </summary>
    Dim ControlManagerToolTip As New ToolTip()
    Private Sub HelpForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Disposing releases this form's handle to the launched console, and the Device
            ' Manager window itself keeps running.
            If ComputerManager IsNot Nothing Then ComputerManager.Dispose()
            ControlManagerToolTip.Dispose()
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its stack trace kept, so errors reach
            ' the caller just as they would without the Try block.
            Throw
        End Try
    End Sub


    Private Sub HelpForm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub


    Private Sub HelpForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' Moves the form behind other windows in the z-order as it opens.
            Me.SendToBack()
            ' The link caption is two translated pieces joined by a vertical bar.
            ControlManagerLink.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21097:: Control Panel ") & "|" & commonClassObject.LanguageSet.Translate("VTPlus", "21098:: Device Manager.")

            ' StretchImage scales each picture to the size of its box instead of keeping the
            ' image's own size.
            InformationPic.Image = My.Resources.index3
            InformationPic.SizeMode = PictureBoxSizeMode.StretchImage

            HelpSuqareIcon.Image = My.Resources.VT305USBYesIcon
            WarningIcon.Image = My.Resources.Warning
            WarningIcon.SizeMode = PictureBoxSizeMode.StretchImage

            ' Each Translate call passes the section name and a key made of a number, "::" and
            ' English text, and the returned string replaces the label's designer text.
            HelpLabel1.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21057::If you are trying to connect VT Plus/Mobile and don’t find")
            HelpLabel2.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21058::'COM# - Communications Port' in the list, please check")
            HelpLabel3.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21059::for the proper connection between PC and VT Plus/Mobile")
            HelpLabel4.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21060::device and that the device is powered ON, and try again.")

            ' This second paragraph covers the VT305 case, where the port entry is absent and the
            ' driver may need installing.
            HelpLabel5.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21061::If you are trying to connect to VT305 and don’t find")
            HelpLabel6.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21062::'COM# - Mobile Gas Flow Analyzer CDC Device' in the")
            HelpLabel7.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21063::list, you may be missing VT305 drivers.")

            HeaderLabel.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21083::To install drivers,")
            ' Each printed line of the numbered steps gets its own label, so a wrapped step such
            ' as step 4 spans several labels whose continuation text starts with spaces.
            HelpLabel9.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21064::1. Connect VT305 device to PC through USB cable.")
            HelpLabel10.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21065::2. Restart VT305 device and make sure that you press")
            HelpLabel11.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21066::YES and it shows 'Device locked for USB'.")
            HelpLabel12.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21067::3. On your PC open")
            HelpLabel13.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21068::4. Look for 'Mobile Gas Flow Analyzer CDC Device'. It")
            HelpLabel14.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21069::    may be available under 'Other devices' with")
            HelpLabel15.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21087::mark,")
            HelpLabel16.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21070::    indicating the driver is not installed.")
            HelpLabel17.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21071::5. Right click on 'Mobile Gas Flow Analyzer CDC Device'")
            HelpLabel18.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21072::    and select 'Update Driver Software…' from the context")
            HelpLabel19.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21073::    menu.")
            HelpLabel20.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21074::6. Select 'Browse my computer for driver software'.")
            HelpLabel21.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21075::7. Browse and select 'USB-Driver' folder from the new")
            HelpLabel22.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21076::    'Removable Disk' created in your PC and click OK.")
            HelpLabel23.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21077::8. Click Next. VT305 driver is successfully installed.")
            HelpLabel24.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21078::9. Click CLOSE.")
            HelpLabel26.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21079::Your VT305 device is ready for use with Ansur. Click")
            HelpLabel27.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21080::Cancel from the 'Select Port' window. Restart VT305")
            HelpLabel29.Text = commonClassObject.LanguageSet.Translate("VTPlus", "21081::device and try again.")
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Try
            ' Closing here raises FormClosed, where the process handle and tooltip are disposed.
            Me.Close()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Sub ControlManagerLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ControlManagerLink.LinkClicked
        Try
            ' Disposing the previous Process first means repeated clicks do not leave earlier
            ' handles undisposed.
            If ComputerManager IsNot Nothing Then ComputerManager.Dispose()
            ' Devmgmt.msc is the Device Manager console file, started through the shell, and the
            ' "computer=" argument is passed to it as given.
            ComputerManager = System.Diagnostics.Process.Start("Devmgmt.msc", "computer=")
            ' Reached only when Process.Start did not throw.
            IsComputerManagerStarted = True
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub OK_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.MouseHover

    End Sub

    Private Sub ControlManagerLink_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControlManagerLink.MouseHover

        ' The ToolTip text is set again on every hover, with translated text so it follows the current
        ' language.
        ControlManagerToolTip.SetToolTip(ControlManagerLink, commonClassObject.LanguageSet.Translate("VTPlus", "21086::Click to Open Device Manager Window"))
    End Sub

    Private Sub HelpLabel16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpLabel16.Click

    End Sub
End Class
