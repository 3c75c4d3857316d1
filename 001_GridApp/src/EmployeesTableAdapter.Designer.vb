Namespace MyEmployeesDataSetTableAdapters

<System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(True), System.ComponentModel.DataObjectAttribute(True)> _
Public Class EmployeesTableAdapter
    Inherits System.ComponentModel.Component
    Implements IEmployeesTableAdapter

    Private WithEvents m_adapter As System.Data.OleDb.OleDbDataAdapter

    Private m_connection As System.Data.OleDb.OleDbConnection

    Private m_commandCollection() As System.Data.IDbCommand

    Private m_transaction As System.Data.OleDb.OleDbTransaction

    Private m_clearBeforeFill As Boolean

    Public Sub New()
        MyBase.New()
        Me.m_clearBeforeFill = true
    End Sub

    Private ReadOnly Property DeleteCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_DeleteCommand Is Nothing) Then
                Me.InitDeleteCommand
            End If
            Return Me.m_DeleteCommand
        End Get
    End Property
    Private m_DeleteCommand As System.Data.OleDb.OleDbCommand

    Private ReadOnly Property InsertCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_InsertCommand Is Nothing) Then
                Me.InitInsertCommand
            End If
            Return Me.m_InsertCommand
        End Get
    End Property
    Private m_InsertCommand As System.Data.OleDb.OleDbCommand

    Private ReadOnly Property UpdateCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_UpdateCommand Is Nothing) Then
                Me.InitUpdateCommand
            End If
            Return Me.m_UpdateCommand
        End Get
    End Property
    Private m_UpdateCommand As System.Data.OleDb.OleDbCommand

    Private ReadOnly Property Adapter() As System.Data.OleDb.OleDbDataAdapter
        Get
            If (Me.m_adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me.m_adapter
        End Get
    End Property

    Friend ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
        Get
            If (Me.m_connection Is Nothing) Then
                Me.InitConnection
            End If
            Return Me.m_connection
        End Get
    End Property

    Friend ReadOnly Property CommandCollection() As System.Data.IDbCommand()
        Get
            If (Me.m_commandCollection Is Nothing) Then
                Me.InitCommandCollection
            End If
            Return Me.m_commandCollection
        End Get
    End Property

    Friend Property Transaction() As System.Data.OleDb.OleDbTransaction
        Get
            Return Me.m_transaction
        End Get
        Set(Value As System.Data.OleDb.OleDbTransaction)
            Dim previousTransaction As System.Data.OleDb.OleDbTransaction = Me.m_transaction
            Me.m_transaction = Value
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                If (CType(Me.CommandCollection(i),System.Data.OleDb.OleDbCommand).Transaction Is previousTransaction) Then
                    CType(Me.CommandCollection(i),System.Data.OleDb.OleDbCommand).Transaction = Me.m_transaction
                End If
                i = (i + 1)
            Loop

            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                If (Me.Adapter.DeleteCommand.Transaction Is previousTransaction) Then
                    Me.Adapter.DeleteCommand.Transaction = Me.m_transaction
                End If
            End If

            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                If (Me.Adapter.InsertCommand.Transaction Is previousTransaction) Then
                    Me.Adapter.InsertCommand.Transaction = Me.m_transaction
                End If
            End If

            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                If (Me.Adapter.UpdateCommand.Transaction Is previousTransaction) Then
                    Me.Adapter.UpdateCommand.Transaction = Me.m_transaction
                End If
            End If
        End Set
    End Property

    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me.m_clearBeforeFill
        End Get
        Set(Value As Boolean)
            Me.m_clearBeforeFill = Value
        End Set
    End Property

    Private Sub InitDeleteCommand()
        Me.m_DeleteCommand = New System.Data.OleDb.OleDbCommand
        Me.m_DeleteCommand.Connection = Me.Connection
        Me.m_DeleteCommand.CommandText = "DELETE FROM `Employees` WHERE ((`employeeid` = ?))"
        Me.m_DeleteCommand.CommandType = System.Data.CommandType.Text
        Me.m_DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "employeeid", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub

    Private Sub InitInsertCommand()
        Me.m_InsertCommand = New System.Data.OleDb.OleDbCommand
        Me.m_InsertCommand.Connection = Me.Connection
        Me.m_InsertCommand.CommandText = "INSERT INTO `Employees` (`lastname`, `title`, `country`, `hiredate`) VALUES (?, ?"& _ 
            ", ?, ?)"
        Me.m_InsertCommand.CommandType = System.Data.CommandType.Text
        Me.m_InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Current, false, Nothing))
    End Sub

    Private Sub InitUpdateCommand()
        Me.m_UpdateCommand = New System.Data.OleDb.OleDbCommand
        Me.m_UpdateCommand.Connection = Me.Connection
        Me.m_UpdateCommand.CommandText = "UPDATE `Employees` SET `lastname` = ?, `title` = ?, `country` = ?, `hiredate` = ?"& _ 
            " WHERE ((`employeeid` = ?))"
        Me.m_UpdateCommand.CommandType = System.Data.CommandType.Text
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p5", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "employeeid", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub

    Private Sub InitAdapter()
        Me.m_adapter = New System.Data.OleDb.OleDbDataAdapter
        Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Employees"
        tableMapping.ColumnMappings.Add("employeeid", "employeeid")
        tableMapping.ColumnMappings.Add("lastname", "lastname")
        tableMapping.ColumnMappings.Add("title", "title")
        tableMapping.ColumnMappings.Add("country", "country")
        tableMapping.ColumnMappings.Add("hiredate", "hiredate")
        Me.m_adapter.TableMappings.Add(tableMapping)
        Me.m_adapter.SelectCommand = New System.Data.OleDb.OleDbCommand
        Me.m_adapter.SelectCommand.Connection = Me.Connection
        Me.m_adapter.SelectCommand.CommandText = "SELECT employeeid, lastname, title, country, hiredate FROM Employees"
        Me.m_adapter.SelectCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand = New System.Data.OleDb.OleDbCommand
        Me.m_adapter.DeleteCommand.Connection = Me.Connection
        Me.m_adapter.DeleteCommand.CommandText = "DELETE FROM `Employees` WHERE ((`employeeid` = ?) AND ((? = 1 AND `lastname` IS NU"& _ 
            "LL) OR (`lastname` = ?)) AND ((? = 1 AND `title` IS NULL) OR (`title` = ?)) AND "& _ 
            "((? = 1 AND `country` IS NULL) OR (`country` = ?)) AND ((? = 1 AND `hiredate` IS"& _ 
            " NULL) OR (`hiredate` = ?)))"
        Me.m_adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "employeeid", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p5", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p6", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p7", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p8", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p9", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.InsertCommand = New System.Data.OleDb.OleDbCommand
        Me.m_adapter.InsertCommand.Connection = Me.Connection
        Me.m_adapter.InsertCommand.CommandText = "INSERT INTO `Employees` (`lastname`, `title`, `country`, `hiredate`) VALUES (?, ?"& _ 
            ", ?, ?)"
        Me.m_adapter.InsertCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand = New System.Data.OleDb.OleDbCommand
        Me.m_adapter.UpdateCommand.Connection = Me.Connection
        Me.m_adapter.UpdateCommand.CommandText = "UPDATE `Employees` SET `lastname` = ?, `title` = ?, `country` = ?, `hiredate` = ?"& _ 
            " WHERE ((`employeeid` = ?) AND ((? = 1 AND `lastname` IS NULL) OR (`lastname` = "& _ 
            "?)) AND ((? = 1 AND `title` IS NULL) OR (`title` = ?)) AND ((? = 1 AND `country`"& _ 
            " IS NULL) OR (`country` = ?)) AND ((? = 1 AND `hiredate` IS NULL) OR (`hiredate`"& _ 
            " = ?)))"
        Me.m_adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p5", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "employeeid", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p6", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p7", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "lastname", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p8", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p9", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "title", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p10", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p11", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "country", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p12", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p13", System.Data.OleDb.OleDbType.DBTimeStamp, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "hiredate", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub

    Private Sub InitConnection()
        Me.m_connection = New System.Data.OleDb.OleDbConnection
        Dim connectionString As String = Nothing
        Dim settingsType as System.Type = Nothing
        Dim resolver As System.ComponentModel.Design.ITypeResolutionService = Nothing
        Dim connectionProperty as System.Reflection.PropertyInfo
        Dim defaultInstanceProperty as System.Reflection.PropertyInfo
        Dim defaultInstance as Object
        If Not Me.Site Is Nothing Then
            resolver = CType(Me.Site.GetService(GetType(System.ComponentModel.Design.ITypeResolutionService)), System.ComponentModel.Design.ITypeResolutionService)
        End If
        If Not resolver Is Nothing then
            settingsType = resolver.GetType("GridApp.MySettings")
        Else
            settingsType = System.Type.GetType("GridApp.MySettings")
        End If
        If Not settingsType Is Nothing Then
            defaultInstanceProperty = settingsType.GetProperty("Value")
            connectionProperty = settingsType.GetProperty("Connection3")
            defaultInstance=defaultInstanceProperty.GetValue(Nothing, Nothing)
            connectionString=connectionProperty.GetValue(defaultInstance, Nothing).ToString()
        End If
        Me.m_connection.ConnectionString = connectionString
    End Sub

    Private Sub InitCommandCollection()
        Me.m_commandCollection = New System.Data.IDbCommand(3) {}
        Me.m_commandCollection(0) = New System.Data.OleDb.OleDbCommand
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).CommandText = "SELECT employeeid, lastname, title, country, hiredate FROM Employees"
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).CommandType = System.Data.CommandType.Text
        Me.m_commandCollection(1) = New System.Data.OleDb.OleDbCommand
        CType(Me.m_commandCollection(1),System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(1),System.Data.OleDb.OleDbCommand).CommandText = "SELECT     employeeid, lastname, title, country, hiredate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         Employees"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY title"
        CType(Me.m_commandCollection(1),System.Data.OleDb.OleDbCommand).CommandType = System.Data.CommandType.Text
        Me.m_commandCollection(2) = New System.Data.OleDb.OleDbCommand
        CType(Me.m_commandCollection(2),System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(2),System.Data.OleDb.OleDbCommand).CommandText = "SELECT     Employees.employeeid, Employees.lastname, Employees.title, Employees.country"& _ 
            ", Employees.hiredate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         (Employees INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "& _ 
            "              Jobs AS j ON j.JobID = Employees.title)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER "& _ 
            "BY j.Title"
        CType(Me.m_commandCollection(2),System.Data.OleDb.OleDbCommand).CommandType = System.Data.CommandType.Text
        Me.m_commandCollection(3) = New System.Data.OleDb.OleDbCommand
        CType(Me.m_commandCollection(3),System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(3),System.Data.OleDb.OleDbCommand).CommandText = "SELECT     Employees.employeeid, Employees.lastname, Employees.title, Employees.country"& _ 
            ", Employees.hiredate"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM         (Employees INNER JOIN"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"        "& _ 
            "              Jobs AS j ON j.JobID = Employees.title)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER "& _ 
            "BY j.Title"
        CType(Me.m_commandCollection(3),System.Data.OleDb.OleDbCommand).CommandType = System.Data.CommandType.Text
    End Sub

    Public Overloads Overridable Function Fill(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IEmployeesTableAdapter.Fill
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataSet.Employees.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataSet)
        Return returnValue
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Overridable Function Fill(ByVal dataTable As MyEmployeesDataSet.EmployeesDataTable) As Integer Implements IEmployeesTableAdapter.Fill
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Overridable Function GetData() As MyEmployeesDataSet.EmployeesDataTable Implements IEmployeesTableAdapter.GetData
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        Dim dataTable As MyEmployeesDataSet.EmployeesDataTable = New MyEmployeesDataSet.EmployeesDataTable
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function

    Public Overloads Overridable Function SortBy(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IEmployeesTableAdapter.SortBy
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(1),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataSet.Employees.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataSet)
        Return returnValue
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overloads Overridable Function SortBy(ByVal dataTable As MyEmployeesDataSet.EmployeesDataTable) As Integer Implements IEmployeesTableAdapter.SortBy
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(1),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function

    Public Overloads Overridable Function SortByPosition(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IEmployeesTableAdapter.SortByPosition
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(3),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataSet.Employees.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataSet)
        Return returnValue
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, false)>  _
    Public Overloads Overridable Function SortByPosition(ByVal dataTable As MyEmployeesDataSet.EmployeesDataTable) As Integer Implements IEmployeesTableAdapter.SortByPosition
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(3),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function

    Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer Implements IEmployeesTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = p1
        Try 
            Me.DeleteCommand.Connection.Open
            Dim returnValue As Integer = Me.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Overridable Function Delete(ByVal p1 As Object) As Integer Implements IEmployeesTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = p1
        Try 
            Me.DeleteCommand.Connection.Open
            Dim returnValue As Integer = Me.DeleteCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function

    Public Overloads Overridable Function Insert(ByVal p1 As String, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Date) As Integer Implements IEmployeesTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = p1
        Me.InsertCommand.Parameters(1).Value = p2
        Me.InsertCommand.Parameters(2).Value = p3
        Me.InsertCommand.Parameters(3).Value = p4
        Try 
            Me.InsertCommand.Connection.Open
            Dim returnValue As Integer = Me.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Overridable Function Insert(ByVal p1 As Object, ByVal p2 As Object, ByVal p3 As Object, ByVal p4 As Object) As Integer Implements IEmployeesTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = p1
        Me.InsertCommand.Parameters(1).Value = p2
        Me.InsertCommand.Parameters(2).Value = p3
        Me.InsertCommand.Parameters(3).Value = p4
        Try 
            Me.InsertCommand.Connection.Open
            Dim returnValue As Integer = Me.InsertCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function

    Public Overloads Overridable Function Update(ByVal p1 As String, ByVal p2 As Integer, ByVal p3 As Integer, ByVal p4 As Date, ByVal p5 As Integer) As Integer Implements IEmployeesTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = p1
        Me.UpdateCommand.Parameters(1).Value = p2
        Me.UpdateCommand.Parameters(2).Value = p3
        Me.UpdateCommand.Parameters(3).Value = p4
        Me.UpdateCommand.Parameters(4).Value = p5
        Try 
            Me.UpdateCommand.Connection.Open
            Dim returnValue As Integer = Me.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function

    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Overridable Function Update(ByVal p1 As Object, ByVal p2 As Object, ByVal p3 As Object, ByVal p4 As Object, ByVal p5 As Object) As Integer Implements IEmployeesTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = p1
        Me.UpdateCommand.Parameters(1).Value = p2
        Me.UpdateCommand.Parameters(2).Value = p3
        Me.UpdateCommand.Parameters(3).Value = p4
        Me.UpdateCommand.Parameters(4).Value = p5
        Try 
            Me.UpdateCommand.Connection.Open
            Dim returnValue As Integer = Me.UpdateCommand.ExecuteNonQuery
            Return returnValue
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function

    Public Overloads Overridable Function Update(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IEmployeesTableAdapter.Update
        Return Me.Adapter.Update(dataSet, "Employees")
    End Function

    Public Overloads Overridable Function Update(ByVal dataTable As MyEmployeesDataSet.EmployeesDataTable) As Integer Implements IEmployeesTableAdapter.Update
        Return Me.Adapter.Update(dataTable)
    End Function

    Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer Implements IEmployeesTableAdapter.Update
        Return Me.Adapter.Update(dataRows)
    End Function

    Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer Implements IEmployeesTableAdapter.Update
        Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
    End Function
End Class

End Namespace
