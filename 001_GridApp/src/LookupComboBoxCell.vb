''' <summary>
''' A combo box cell that shows the DisplayMember text of its value and turns a picked text back
''' into the ValueMember value, looking both up in the cell's DataSource. Mono's own combo cell
''' shows the raw value, cannot commit a picked entry, and starts its drop-down on the first entry.
''' </summary>
Public Class LookupComboBoxCell
    Inherits DataGridViewComboBoxCell

    ''' <summary>
    ''' Returns the resultMember of the DataSource item whose keyMember equals key, or Nothing.
    ''' </summary>
    Private Function Lookup(ByVal key As Object, ByVal keyMember As String, ByVal resultMember As String) As Object
        Dim items As IList = TryCast(Me.DataSource, IList)
        If items Is Nothing OrElse key Is Nothing Then Return Nothing
        For Each item As Object In items
            Dim properties As System.ComponentModel.PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(item)
            If key.Equals(properties.Find(keyMember, True).GetValue(item)) Then
                Return properties.Find(resultMember, True).GetValue(item)
            End If
        Next
        Return Nothing
    End Function

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        Dim text As Object = Lookup(value, Me.ValueMember, Me.DisplayMember)
        If text Is Nothing Then
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End If
        Return text
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The drop-down starts on the entry that the cell shows, not on the first one.
        Dim editor As ComboBox = CType(Me.DataGridView.EditingControl, ComboBox)
        editor.SelectedIndex = editor.FindStringExact(CStr(initialFormattedValue))
    End Sub

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Dim value As Object = Lookup(formattedValue, Me.DisplayMember, Me.ValueMember)
        If value Is Nothing Then
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End If
        Return value
    End Function
End Class
