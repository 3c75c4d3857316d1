<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.JobsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MyEmployeesDataSet = New GridApp.MyEmployeesDataSet
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.CountriesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EmployeesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.leftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.rightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.topToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.bottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.EmployeesTableAdapter = New GridApp.MyEmployeesDataSetTableAdapters.EmployeesTableAdapter
        Me.CountriesTableAdapter = New GridApp.MyEmployeesDataSetTableAdapters.CountriesTableAdapter
        Me.JobsTableAdapter = New GridApp.MyEmployeesDataSetTableAdapters.JobsTableAdapter
        Me.CalendarColumn1 = New GridApp.CalendarColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JobsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyEmployeesDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmployeesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Columns.Add(Me.DataGridViewTextBoxColumn3)
        Me.DataGridView1.Columns.Add(Me.DataGridViewTextBoxColumn4)
        Me.DataGridView1.Columns.Add(Me.DataGridViewComboBoxColumn1)
        Me.DataGridView1.Columns.Add(Me.DataGridViewComboBoxColumn3)
        Me.DataGridView1.Columns.Add(Me.CalendarColumn1)
        Me.DataGridView1.DataSource = Me.EmployeesBindingSource
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGridView1.GridColor = System.Drawing.Color.Silver
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Size = New System.Drawing.Size(458, 230)
        Me.DataGridView1.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "employeeid"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn3.HeaderText = "employeeid"
        Me.DataGridViewTextBoxColumn3.Name = "employeeid"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn3.ValueType = GetType(Integer)
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "lastname"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn4.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn4.Name = "lastname"
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn4.ValueType = GetType(String)
        Me.DataGridViewTextBoxColumn4.Width = 51
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "title"
        Me.DataGridViewComboBoxColumn1.DataSource = Me.JobsBindingSource
        Me.DataGridViewComboBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewComboBoxColumn1.DisplayMember = "Title"
        Me.DataGridViewComboBoxColumn1.HeaderText = "Title"
        Me.DataGridViewComboBoxColumn1.MaxDropDownItems = 8
        Me.DataGridViewComboBoxColumn1.Name = "title"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.DataGridViewComboBoxColumn1.ValueMember = "jobID"
        Me.DataGridViewComboBoxColumn1.ValueType = GetType(Integer)
        Me.DataGridViewComboBoxColumn1.Width = 44
        '
        'JobsBindingSource
        '
        Me.JobsBindingSource.DataMember = "Jobs"
        Me.JobsBindingSource.DataSource = Me.MyEmployeesDataSet
        '
        'MyEmployeesDataSet
        '
        Me.MyEmployeesDataSet.DataSetName = "MyEmployeesDataSet"
        Me.MyEmployeesDataSet.Locale = New System.Globalization.CultureInfo("en-US")
        Me.MyEmployeesDataSet.RemotingFormat = System.Data.SerializationFormat.Xml
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.DataPropertyName = "country"
        Me.DataGridViewComboBoxColumn3.DataSource = Me.CountriesBindingSource
        Me.DataGridViewComboBoxColumn3.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewComboBoxColumn3.DisplayMember = "Name"
        Me.DataGridViewComboBoxColumn3.HeaderText = "Country"
        Me.DataGridViewComboBoxColumn3.MaxDropDownItems = 8
        Me.DataGridViewComboBoxColumn3.Name = "country"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn3.ValueMember = "CountryID"
        Me.DataGridViewComboBoxColumn3.ValueType = GetType(Integer)
        '
        'CountriesBindingSource
        '
        Me.CountriesBindingSource.DataMember = "Countries"
        Me.CountriesBindingSource.DataSource = Me.MyEmployeesDataSet
        '
        'EmployeesBindingSource
        '
        Me.EmployeesBindingSource.DataMember = "Employees"
        Me.EmployeesBindingSource.DataSource = Me.MyEmployeesDataSet
        '
        'leftToolStripPanel
        '
        Me.leftToolStripPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftToolStripPanel.Name = "leftToolStripPanel"
        '
        'rightToolStripPanel
        '
        Me.rightToolStripPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightToolStripPanel.Name = "rightToolStripPanel"
        '
        'topToolStripPanel
        '
        Me.topToolStripPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topToolStripPanel.Name = "topToolStripPanel"
        '
        'bottomToolStripPanel
        '
        Me.bottomToolStripPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomToolStripPanel.Name = "bottomToolStripPanel"
        '
        'EmployeesTableAdapter
        '
        Me.EmployeesTableAdapter.ClearBeforeFill = True
        '
        'CountriesTableAdapter
        '
        Me.CountriesTableAdapter.ClearBeforeFill = True
        '
        'JobsTableAdapter
        '
        Me.JobsTableAdapter.ClearBeforeFill = True
        '
        'CalendarColumn1
        '
        Me.CalendarColumn1.DataPropertyName = "hiredate"
        DataGridViewCellStyle4.NullValue = "Date Not Available"
        Me.CalendarColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.CalendarColumn1.HeaderText = "Hired"
        Me.CalendarColumn1.Name = "hiredate"
        Me.CalendarColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CalendarColumn1.ValueType = GetType(Date)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(5.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(458, 230)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.leftToolStripPanel)
        Me.Controls.Add(Me.rightToolStripPanel)
        Me.Controls.Add(Me.topToolStripPanel)
        Me.Controls.Add(Me.bottomToolStripPanel)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JobsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyEmployeesDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountriesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmployeesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents EmployeesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CountriesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents JobsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents leftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents rightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents topToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents bottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents MyEmployeesDataSet As GridApp.MyEmployeesDataSet
    Friend WithEvents EmployeesTableAdapter As GridApp.MyEmployeesDataSetTableAdapters.EmployeesTableAdapter
    Friend WithEvents CountriesTableAdapter As GridApp.MyEmployeesDataSetTableAdapters.CountriesTableAdapter
    Friend WithEvents JobsTableAdapter As GridApp.MyEmployeesDataSetTableAdapters.JobsTableAdapter
    Friend WithEvents CalendarColumn1 As GridApp.CalendarColumn

End Class
