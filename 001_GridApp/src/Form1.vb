Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo columns show and take the looked-up text (LookupComboBoxCell).
        For Each column As DataGridViewComboBoxColumn In New DataGridViewComboBoxColumn() {DataGridViewComboBoxColumn1, DataGridViewComboBoxColumn3}
            column.CellTemplate = New LookupComboBoxCell() With {.DataSource = column.DataSource, .DisplayMember = column.DisplayMember, .ValueMember = column.ValueMember}
        Next
        ' Jobs and Countries load before Employees, so each employee's title and country value
        ' already has a drop-down entry when rows bind.
        Me.JobsTableAdapter.Fill(Me.MyEmployeesDataSet.Jobs)
        Me.CountriesTableAdapter.Fill(Me.MyEmployeesDataSet.Countries)
        Me.EmployeesTableAdapter.Fill(Me.MyEmployeesDataSet.Employees)

    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(
    ByVal sender As Object,
    ByVal e As DataGridViewCellMouseEventArgs) _
    Handles DataGridView1.ColumnHeaderMouseClick

        ' Check the column clicked to determine if it is the one
        ' that needs to be sorted programmatically.
        If e.ColumnIndex = DataGridViewComboBoxColumn1.Index Then 'Position column
            ' The title column's sort mode is Programmatic, so the grid never sorts it by itself.
            EmployeesTableAdapter.SortByPosition(MyEmployeesDataSet.Employees)
        End If

    End Sub
End Class

Public Class TitleComparer
    Implements IComparer

    'Title's not last's name are compared

    Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
     Implements IComparer.Compare

        MessageBox.Show(x.ToString)
        ' The values' text is compared culture-sensitively, so "10" orders before "9".
        Return String.Compare(x.ToString(), y.ToString())

    End Function

End Class
