''' <summary>
''' The typed data set that the form binds and the three table adapters fill: Jobs, Countries and
''' Employees, named as the adapters' table mappings name them. Each ID column is a key that the
''' database generates; an employee's title holds a JobID and country a CountryID.
''' </summary>
Public Class MyEmployeesDataSet
    Inherits DataSet

    Private ReadOnly m_Jobs As New JobsDataTable()
    Private ReadOnly m_Countries As New CountriesDataTable()
    Private ReadOnly m_Employees As New EmployeesDataTable()

    Public Sub New()
        Me.DataSetName = "MyEmployeesDataSet"
        Me.Tables.Add(m_Jobs)
        Me.Tables.Add(m_Countries)
        Me.Tables.Add(m_Employees)
    End Sub

    Public ReadOnly Property Jobs() As JobsDataTable
        Get
            Return m_Jobs
        End Get
    End Property

    Public ReadOnly Property Countries() As CountriesDataTable
        Get
            Return m_Countries
        End Get
    End Property

    Public ReadOnly Property Employees() As EmployeesDataTable
        Get
            Return m_Employees
        End Get
    End Property

    ''' <summary>
    ''' Adds the table's key column. New rows count down from -1 until the database's own key
    ''' comes back with the next Fill.
    ''' </summary>
    Private Shared Sub AddKey(ByVal table As DataTable, ByVal name As String)
        Dim key As DataColumn = table.Columns.Add(name, GetType(Integer))
        key.AutoIncrement = True
        key.AutoIncrementSeed = -1
        key.AutoIncrementStep = -1
        table.PrimaryKey = New DataColumn() {key}
    End Sub

    Public Class JobsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Jobs")
            AddKey(Me, "JobID")
            Me.Columns.Add("Title", GetType(String))
        End Sub
    End Class

    Public Class CountriesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Countries")
            AddKey(Me, "CountryID")
            Me.Columns.Add("Name", GetType(String))
        End Sub
    End Class

    Public Class EmployeesDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("Employees")
            AddKey(Me, "employeeid")
            Me.Columns.Add("lastname", GetType(String))
            Me.Columns.Add("title", GetType(Integer))
            Me.Columns.Add("country", GetType(Integer))
            Me.Columns.Add("hiredate", GetType(Date))
        End Sub
    End Class
End Class
