' Fills the full-breath standard parameter grid by copying each entry of the parameter setting's
' standard list into a FullBreathStandardDetails with a translated display name. The list is then
' handed to the view through a BindingSource, and a translated Unit combo-box column is added
' afterwards.
#Region " Imports "

Imports System.Collections.Generic
Imports System.Linq
Imports System.Windows.Forms

Imports DeviceAccess

Imports Common

Imports PlugInBO
Imports PlugInDTO


#End Region

Partial Public Class CustomSetupPresenter

#Region "Load the FB Standard Details"
    Public Sub LoadFBStandardDataGrid()

        Try

            Dim listOfFBStandardDetails As New List(Of FullBreathStandardDetails)
            Dim unitColumn As New DataGridViewComboBoxColumn()
            Dim bindingSource As New BindingSource


            'Fill List with Standard Details
            Dim standardListCount As Integer = FullBreathInterface.ParameterSetting.StandardList.Count
            ' Typed as Object, so the member accesses below are late-bound and resolved at run
            ' time.
            Dim standardParamSetting As Object = FullBreathInterface.ParameterSetting.StandardList

            ' The count is read once before the loop; an empty standard list gives the view an
            ' empty data source.
            For index As Integer = 0 To standardListCount - 1

                Dim dummyStandardDetails As New FullBreathStandardDetails

                dummyStandardDetails.ParamID = standardParamSetting(index).ParamID
                dummyStandardDetails.DisplayName = Translate(standardParamSetting(index).DisplayName)

                dummyStandardDetails.KeyName = standardParamSetting(index).KeyName
                dummyStandardDetails.UnitID = standardParamSetting(index).UnitID
                dummyStandardDetails.UnitSelectedID = standardParamSetting(index).UnitSelectedID

                ' Indexes run upward from 0, so inserting at index always appends, and list order
                ' matches the standard list.
                listOfFBStandardDetails.Insert(index, dummyStandardDetails)

            Next

            unitColumn.HeaderText = Translate("20920 :: Unit")
            unitColumn.Name = "Unit"

            'Add to BindingSource and Assign to View
            bindingSource.DataSource = listOfFBStandardDetails
            CustomSetupView.LoadFBStandardParameterUnit(bindingSource)

            'Add to List and Assign to View
            CustomSetupView.LoadFBStandardDataGridColumn(unitColumn)

        Catch ex As GasFlowAnalyzerException
            ' Each catch logs the same message with the stack trace and rethrows with Throw, so
            ' callers still receive the original exception.
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the control.", ex.StackTrace, EnumMessageType.Error)
            Throw

        End Try

    End Sub

#End Region

End Class
