''' <summary>
''' Contract for the jobs adapter. Its members match ICountriesTableAdapter one for one and differ
''' only in the typed table, so code written against one shape carries over to the other.
''' </summary>
Public Interface IJobsTableAdapter
    Function Fill(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Fill(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.JobsDataTable) As Integer
    
    Function GetData() As Global.GridApp.MyEmployeesDataSet.JobsDataTable
    
    ''' <summary>
    ''' The Integer and Object overloads take one key argument. The Object form lets a caller pass
    ''' an untyped value.
    ''' </summary>
    Function Delete(ByVal p1 As Integer) As Integer
    
    Function Delete(ByVal p1 As Object) As Integer
    
    Function Insert(ByVal p1 As String) As Integer
    
    Function Insert(ByVal p1 As Object) As Integer
    
    Function Update(ByVal p1 As String, ByVal p2 As Integer) As Integer
    
    Function Update(ByVal p1 As Object, ByVal p2 As Object) As Integer
    
    Function Update(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Update(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.JobsDataTable) As Integer
    
    Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
    
    Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
End Interface

''' <summary>
''' Contract for the employees adapter. It has the same Fill, GetData, Delete and Update shape as
''' the other adapters, plus two sorting pairs.
''' </summary>
Public Interface IEmployeesTableAdapter
    Function Fill(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Fill(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.EmployeesDataTable) As Integer
    
    Function GetData() As Global.GridApp.MyEmployeesDataSet.EmployeesDataTable
    
    ''' <summary>
    ''' SortBy and SortByPosition take the same arguments as the two Fill overloads and also return
    ''' an Integer.
    ''' </summary>
    Function SortBy(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function SortBy(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.EmployeesDataTable) As Integer
    
    Function SortByPosition(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function SortByPosition(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.EmployeesDataTable) As Integer
    
    Function Delete(ByVal p1 As Integer) As Integer
    
    Function Delete(ByVal p1 As Object) As Integer
    
    ''' <summary>
    ''' Insert takes four values in a fixed order: a String, two Integers and a Date. The typed
    ''' Update below takes the same four plus a trailing Integer.
    ''' </summary>
    Function Insert(ByVal p1 As String, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Date) As Integer
    
    Function Insert(ByVal p1 As Object, ByVal p2 As Object, ByVal p3 As Object, ByVal p4 As Object) As Integer
    
    Function Update(ByVal p1 As String, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Date, ByVal p5 As Integer) As Integer
    
    Function Update(ByVal p1 As Object, ByVal p2 As Object, ByVal p3 As Object, ByVal p4 As Object, ByVal p5 As Object) As Integer
    
    Function Update(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Update(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.EmployeesDataTable) As Integer
    
    Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
    
    Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
End Interface

''' <summary>
''' CountriesTableAdapter implements this. Its Fill clears the target first while ClearBeforeFill is
''' true and returns the adapter's row count, and GetData always builds a new table.
''' </summary>
Public Interface ICountriesTableAdapter
    Function Fill(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Fill(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.CountriesDataTable) As Integer
    
    Function GetData() As Global.GridApp.MyEmployeesDataSet.CountriesDataTable
    
    ''' <summary>
    ''' In CountriesTableAdapter, each of these opens the connection, runs one direct statement,
    ''' closes it in a Finally and returns the affected rows. For example, Update("Spain", 3) sets
    ''' Name to Spain where CountryID is 3, whatever Name held before.
    ''' </summary>
    Function Delete(ByVal p1 As Integer) As Integer
    
    Function Delete(ByVal p1 As Object) As Integer
    
    Function Insert(ByVal p1 As String) As Integer
    
    Function Insert(ByVal p1 As Object) As Integer
    
    Function Update(ByVal p1 As String, ByVal p2 As Integer) As Integer
    
    Function Update(ByVal p1 As Object, ByVal p2 As Object) As Integer
    
    ''' <summary>
    ''' These overloads push pending row changes through the data adapter instead. Its update and
    ''' delete commands also match the original Name, so a row changed elsewhere since loading
    ''' affects nothing and is reported as a concurrency error.
    ''' </summary>
    Function Update(ByVal dataSet As Global.GridApp.MyEmployeesDataSet) As Integer
    
    Function Update(ByVal dataTable As Global.GridApp.MyEmployeesDataSet.CountriesDataTable) As Integer
    
    Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
    
    Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
End Interface
