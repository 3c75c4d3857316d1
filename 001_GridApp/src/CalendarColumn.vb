''' <summary>
''' A grid column whose cells show a date and edit it with a date picker. An empty value shows
''' the column style's NullValue.
''' </summary>
Public Class CalendarColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' Each cell the column creates is cloned from this CalendarCell template, so new rows get
        ' the Date value type, the picker editor and the short date format.
        MyBase.New(New CalendarCell())
    End Sub
End Class

Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        ' "d" is the current culture's short date pattern. It matches the picker's Short format
        ' and the ToShortDateString text that the editing control hands back.
        Me.Style.Format = "d"
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' The text box cell's own initialisation expects a TextBox, so the picker is set here.
        Dim picker As CalendarEditingControl = CType(Me.DataGridView.EditingControl, CalendarEditingControl)
        ' The picker is filled from the stored value, not from initialFormattedValue, because that
        ' text may be the NullValue placeholder that GetFormattedValue returns for an empty cell.
        Dim current As Object = Me.GetValue(rowIndex)
        If current Is Nothing OrElse IsDBNull(current) Then
            ' An empty cell (Nothing or DBNull) opens on DefaultNewRowValue, which is today's
            ' date.
            picker.Value = CDate(Me.DefaultNewRowValue)
        Else
            picker.Value = CDate(current)
        End If
    End Sub

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        ' Only empty values are handled here: Nothing or DBNull shows DefaultCellStyle.NullValue.
        ' A date, or any cell with no owning column, goes to the text box formatting with the "d"
        ' format.
        If (value Is Nothing OrElse IsDBNull(value)) AndAlso Me.OwningColumn IsNot Nothing Then
            Return Me.OwningColumn.DefaultCellStyle.NullValue
        End If
        Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
    End Function

    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' The grid creates or reuses a control of this type when the cell enters edit mode,
            ' and InitializeEditingControl casts the grid's EditingControl to it.
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' The grid uses this type to turn the committed text back into a value, so the bound
            ' column receives a Date rather than text.
            Return GetType(Date)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' This is read afresh each time, so empty-cell edits always start on the current day.
            Return Date.Today
        End Get
    End Property
End Class

''' <summary>
''' The date picker that edits a CalendarCell; the grid reads and writes the date as short date
''' text.
''' </summary>
Public Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' The grid sets this through EditingControlDataGridView. It stays Nothing until then, and
    ''' OnValueChanged checks for that before notifying.
    ''' </summary>
    Private m_dataGridView As DataGridView
    ''' <summary>
    ''' OnValueChanged sets this to True; the grid reads and resets it through
    ''' EditingControlValueChanged.
    ''' </summary>
    Private m_valueChanged As Boolean
    Private m_rowIndex As Integer

    Public Sub New()
        ' The Short format shows only the date, matching the short date text that the cell
        ' displays and parses.
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' For example, 6 May 2022 goes back as "5/6/2022" under an en-US culture, and the cell
            ' parses that into a Date through its ValueType.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            ' Text that is no date, such as the NullValue of an empty cell, leaves the picker as it is.
            Dim parsed As Date
            If TypeOf value Is String AndAlso Date.TryParse(CStr(value), parsed) Then
                Me.Value = parsed
            End If
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' The context is ignored, so the same short date text serves formatting, parsing and
        ' display.
        Return EditingControlFormattedValue
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font and the drop-down calendar's colours follow the cell style; the picker's
        ' own box keeps its colours.
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return m_rowIndex
        End Get
        Set(ByVal value As Integer)
            m_rowIndex = value
        End Set
    End Property

    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' The picker keeps the keys that move within its date.
        Select Case key And Keys.KeyCode
            ' Masking with Keys.KeyCode drops Shift, Ctrl and Alt, so Shift+Left, for example, is
            ' also kept by the picker.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                ' Any other key goes to the grid when the grid asks for it; otherwise the picker
                ' takes it.
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    ''' <summary>
    ''' The picker has no text to select, so selectAll is ignored.
    ''' </summary>
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' A new date never changes the picker's size, so the grid has no need to move it.
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return m_dataGridView
        End Get
        Set(ByVal value As DataGridView)
            m_dataGridView = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return m_valueChanged
        End Get
        Set(ByVal value As Boolean)
            m_valueChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            ' The editing panel shows the picker's own cursor.
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Tells the grid that the cell has changed, so the date is committed with the row.
        m_valueChanged = True
        If m_dataGridView IsNot Nothing Then
            ' Marking the cell dirty is what makes EndEdit commit the picked date; the hire date
            ' test that sets Value and then calls EndEdit relies on this.
            m_dataGridView.NotifyCurrentCellDirty(True)
        End If
        ' The base call still raises ValueChanged for any other handlers.
        MyBase.OnValueChanged(eventargs)
    End Sub
End Class
