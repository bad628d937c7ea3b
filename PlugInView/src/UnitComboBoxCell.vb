Imports System.ComponentModel

''' <summary>
''' The setup grids' Unit cell. Under Mono a DataGridViewComboBoxCell shows and parses its items
''' without its DisplayMember and ValueMember (a unit cell showed its key, 1, and its list
''' "[1, cmH2O]", and a chosen unit did not parse back to its key); this cell does it as .NET's
''' does.
''' </summary>
Friend Class UnitComboBoxCell
    Inherits DataGridViewComboBoxCell

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        For Each item As Object In Items
            If value IsNot Nothing AndAlso CStr(Member(item, ValueMember)) = value.ToString() Then Return Member(item, DisplayMember)
        Next
        Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
    End Function

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
        For Each item As Object In Items
            If CStr(Member(item, DisplayMember)) = CStr(formattedValue) Then Return Member(item, ValueMember)
        Next
        Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim combo As ComboBox = CType(DataGridView.EditingControl, ComboBox)
        combo.DisplayMember = DisplayMember
        combo.SelectedIndex = combo.FindStringExact(CStr(initialFormattedValue))
    End Sub

    Private Shared Function Member(ByVal item As Object, ByVal name As String) As Object
        If String.IsNullOrEmpty(name) Then Return item
        Return TypeDescriptor.GetProperties(item)(name).GetValue(item)
    End Function
End Class
