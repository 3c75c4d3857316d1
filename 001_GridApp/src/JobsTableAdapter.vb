Option Strict Off
Option Explicit On

Namespace MyEmployeesDataSetTableAdapters

''' <summary>
''' Wraps one OLE DB connection and a set of lazily built commands for the Jobs table. It writes
''' in two ways. Direct statements keyed by JobID run and close at once. A data adapter pushes
''' changed rows back and checks the Title each row had when it was loaded. Every property
''' getter builds its object on first use, so nothing reaches the database until a method runs.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code"), System.ComponentModel.ToolboxItem(true), System.ComponentModel.DataObjectAttribute(true)> _
Public Class JobsTableAdapter
    Inherits System.ComponentModel.Component
    Implements IJobsTableAdapter
    
    ''' <summary>
    ''' Used only by the direct Delete overloads. Its WHERE tests JobID alone, so it removes the
    ''' row whatever its current Title is.
    ''' </summary>
    Private m_DeleteCommand As System.Data.OleDb.OleDbCommand
    
    ''' <summary>
    ''' Used only by the direct Insert overloads; it is a separate object from the adapter's
    ''' insert command, though the SQL is the same.
    ''' </summary>
    Private m_InsertCommand As System.Data.OleDb.OleDbCommand
    
    ''' <summary>
    ''' Used only by the direct Update overloads; like the delete command it matches on JobID
    ''' only, with no concurrency check.
    ''' </summary>
    Private m_UpdateCommand As System.Data.OleDb.OleDbCommand
    
    ''' <summary>
    ''' Carries the select, insert, update and delete commands used by Fill, GetData and the
    ''' row-based Update overloads. Declared WithEvents so its row-update events can be handled
    ''' with Handles clauses.
    ''' </summary>
    Private WithEvents m_adapter As System.Data.OleDb.OleDbDataAdapter
    
    ''' <summary>
    ''' One connection shared by every command this class creates, so opening or closing it in
    ''' one method affects all of them.
    ''' </summary>
    Private m_connection As System.Data.OleDb.OleDbConnection
    
    ''' <summary>
    ''' Holds the select queries; index 0 is the only entry and is the query every Fill and
    ''' GetData runs.
    ''' </summary>
    Private m_commandCollection() As System.Data.IDbCommand
    
    ''' <summary>
    ''' The transaction last assigned through the Transaction property; Nothing means commands
    ''' run outside any transaction.
    ''' </summary>
    Private m_transaction As System.Data.OleDb.OleDbTransaction
    
    Private m_clearBeforeFill As Boolean
    
    Public Sub New()
        MyBase.New
        ' Defaults to true, so each Fill empties the target rows before loading unless a
        ' caller turns it off.
        Me.m_clearBeforeFill = true
    End Sub
    
    ''' <summary>
    ''' Created on first read and then reused, so its parameter value stays between calls until
    ''' the next direct Delete overwrites it.
    ''' </summary>
    Private ReadOnly Property DeleteCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_DeleteCommand Is Nothing) Then
                Me.InitDeleteCommand
            End If
            Return Me.m_DeleteCommand
        End Get
    End Property
    
    Private ReadOnly Property InsertCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_InsertCommand Is Nothing) Then
                Me.InitInsertCommand
            End If
            Return Me.m_InsertCommand
        End Get
    End Property
    
    Private ReadOnly Property UpdateCommand() As System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_UpdateCommand Is Nothing) Then
                Me.InitUpdateCommand
            End If
            Return Me.m_UpdateCommand
        End Get
    End Property
    
    ''' <summary>
    ''' Building the adapter also builds the connection, because InitAdapter reads Connection
    ''' for every command it creates.
    ''' </summary>
    Private ReadOnly Property Adapter() As System.Data.OleDb.OleDbDataAdapter
        Get
            If (Me.m_adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me.m_adapter
        End Get
    End Property
    
    ''' <summary>
    ''' Created on first read with the connection string looked up in InitConnection; later
    ''' reads return the same object.
    ''' </summary>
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
    
    ''' <summary>
    ''' Assigning a transaction moves every command that still shares the previous one onto the
    ''' new one. Example: starting from Nothing, setting T1 gives the select and the adapter's
    ''' delete, insert and update commands T1; setting Nothing afterwards moves those same
    ''' commands back. A command given some other transaction directly is left alone, because
    ''' only commands whose Transaction equals the old value change.
    ''' </summary>
    Friend Property Transaction() As System.Data.OleDb.OleDbTransaction
        Get
            Return Me.m_transaction
        End Get
        Set
            Dim i As Integer = 0
            Dim oldTransaction As System.Data.OleDb.OleDbTransaction = Me.m_transaction
            Me.m_transaction = value
            ' Reading CommandCollection builds the select command if it does not exist yet, so
            ' it joins the transaction even before the first Fill.
            Do While (i < Me.CommandCollection.Length)
                If (CObj(CType(Me.CommandCollection(i),System.Data.OleDb.OleDbCommand).Transaction) Is CObj(oldTransaction)) Then
                    CType(Me.CommandCollection(i),System.Data.OleDb.OleDbCommand).Transaction = Me.m_transaction
                End If
                i = (i + 1)
            Loop
            ' The Adapter getter creates the adapter when needed, so the first transaction
            ' assignment also builds the connection and all adapter commands.
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                If (CObj(Me.Adapter.DeleteCommand.Transaction) Is CObj(oldTransaction)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me.m_transaction
                End If
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                If (CObj(Me.Adapter.InsertCommand.Transaction) Is CObj(oldTransaction)) Then
                    Me.Adapter.InsertCommand.Transaction = Me.m_transaction
                End If
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                If (CObj(Me.Adapter.UpdateCommand.Transaction) Is CObj(oldTransaction)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me.m_transaction
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' When False, Fill adds loaded rows to what the table already holds; if the table defines
    ''' a primary key, the adapter refreshes matching rows instead of adding duplicates.
    ''' </summary>
    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me.m_clearBeforeFill
        End Get
        Set
            Me.m_clearBeforeFill = value
        End Set
    End Property
    
    Private Sub InitDeleteCommand()
        Me.m_DeleteCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_DeleteCommand.Connection = Me.Connection
        ' OLE DB matches ? placeholders by position, not by parameter name, so the order of
        ' Parameters.Add calls is what binds values.
        Me.m_DeleteCommand.CommandText = "DELETE FROM `Jobs` WHERE ((`JobID` = ?))"
        Me.m_DeleteCommand.CommandType = System.Data.CommandType.Text
        Me.m_DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "JobID", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitInsertCommand()
        Me.m_InsertCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_InsertCommand.Connection = Me.Connection
        ' JobID is left out of the column list, so the database must supply it; the new key is
        ' not read back.
        Me.m_InsertCommand.CommandText = "INSERT INTO `Jobs` (`Title`) VALUES (?)"
        Me.m_InsertCommand.CommandType = System.Data.CommandType.Text
        Me.m_InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Current, false, Nothing))
    End Sub
    
    Private Sub InitUpdateCommand()
        Me.m_UpdateCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_UpdateCommand.Connection = Me.Connection
        ' p1 fills SET Title and p2 the JobID in the WHERE, so the two parameters must be
        ' added in this order.
        Me.m_UpdateCommand.CommandText = "UPDATE `Jobs` SET `Title` = ? WHERE ((`JobID` = ?))"
        Me.m_UpdateCommand.CommandType = System.Data.CommandType.Text
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "JobID", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitAdapter()
        Me.m_adapter = New System.Data.OleDb.OleDbDataAdapter()
        Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
        ' Maps the default source table name "Table" that Fill produces onto Jobs, so
        ' Fill(dataSet) loads into dataSet.Jobs and Update(dataSet, "Jobs") finds its rows.
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Jobs"
        tableMapping.ColumnMappings.Add("JobID", "JobID")
        tableMapping.ColumnMappings.Add("Title", "Title")
        Me.m_adapter.TableMappings.Add(tableMapping)
        Me.m_adapter.SelectCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_adapter.SelectCommand.Connection = Me.Connection
        ' Fill and GetData replace this select with CommandCollection(0) before any load.
        Me.m_adapter.SelectCommand.CommandText = "SELECT JobID, Title FROM Jobs"
        Me.m_adapter.SelectCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_adapter.DeleteCommand.Connection = Me.Connection
        ' The row is deleted only if both its JobID and its Title as loaded still match the
        ' database. The "? = 1 AND Title IS NULL" branch lets a Title loaded as null still
        ' match, because Title = NULL is never true in SQL.
        Me.m_adapter.DeleteCommand.CommandText = "DELETE FROM `Jobs` WHERE ((`JobID` = ?) AND ((? = 1 AND `Title` IS NULL) OR (`Ti"& _ 
            "tle` = ?)))"
        Me.m_adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "JobID", System.Data.DataRowVersion.Original, false, Nothing))
        ' SourceColumnNullMapping is true here, so the adapter sends 1 when the row's original
        ' Title is null and 0 otherwise. Example: deleting JobID 7 loaded with Title "Clerk"
        ' sends 7, 0, "Clerk". With a null Title it sends 7, 1, null and matches through IS
        ' NULL.
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.InsertCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_adapter.InsertCommand.Connection = Me.Connection
        Me.m_adapter.InsertCommand.CommandText = "INSERT INTO `Jobs` (`Title`) VALUES (?)"
        Me.m_adapter.InsertCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.InsertCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand = New System.Data.OleDb.OleDbCommand()
        Me.m_adapter.UpdateCommand.Connection = Me.Connection
        ' Same check as the delete: the new Title is written only when JobID and the loaded
        ' Title still match. Otherwise no row is affected and the adapter raises a
        ' DBConcurrencyException for that row.
        Me.m_adapter.UpdateCommand.CommandText = "UPDATE `Jobs` SET `Title` = ? WHERE ((`JobID` = ?) AND ((? = 1 AND `Title` IS NUL"& _ 
            "L) OR (`Title` = ?)))"
        Me.m_adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p1", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p2", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "JobID", System.Data.DataRowVersion.Original, false, Nothing))
        ' Null flag for the original Title, set to 1 or 0 by the adapter as for the delete
        ' command.
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p3", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New System.Data.OleDb.OleDbParameter("p4", System.Data.OleDb.OleDbType.VarWChar, 0, System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Title", System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitConnection()
        Me.m_connection = New System.Data.OleDb.OleDbConnection()
        Dim conStr As String = Nothing
        Dim myType As System.Type = Nothing
        Dim typeResolver As System.ComponentModel.Design.ITypeResolutionService = Nothing
        ' Site is set only when the component is hosted in a designer; the host's type
        ' resolver then finds the settings type among the project's types.
        If (Not (Me.Site) Is Nothing) Then
            typeResolver = CType(Me.Site.GetService(GetType(System.ComponentModel.Design.ITypeResolutionService)),System.ComponentModel.Design.ITypeResolutionService)
        End If
        If (Not (typeResolver) Is Nothing) Then
            myType = typeResolver.GetType("GridApp.MySettings")
        Else
            ' Outside a designer the name is resolved with Type.GetType, which looks in the
            ' calling assembly and the core library.
            myType = Type.GetType("GridApp.MySettings")
        End If
        If (Not (myType) Is Nothing) Then
            ' "Value" is read as a shared property with no target object to get the settings
            ' instance, and "Connection3" is then read from that instance.
            Dim defaultInstanceProperty As System.Reflection.PropertyInfo = myType.GetProperty("Value")
            Dim connectionProperty As System.Reflection.PropertyInfo = myType.GetProperty("Connection3")
            Dim defaultInstance As Object = defaultInstanceProperty.GetValue(Nothing, Nothing)
            conStr = connectionProperty.GetValue(defaultInstance, Nothing).ToString
        End If
        ' If the settings type was not found, conStr is still Nothing, so the connection has
        ' no connection string and opening it later throws.
        Me.m_connection.ConnectionString = conStr
    End Sub
    
    Private Sub InitCommandCollection()
        ' An upper bound of 0 gives an array with exactly one slot.
        Me.m_commandCollection = New System.Data.IDbCommand(0) {}
        Me.m_commandCollection(0) = New System.Data.OleDb.OleDbCommand()
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).CommandText = "SELECT JobID, Title FROM Jobs"
        CType(Me.m_commandCollection(0),System.Data.OleDb.OleDbCommand).CommandType = System.Data.CommandType.Text
    End Sub
    
    ''' <summary>
    ''' Returns the number of rows the adapter added or refreshed in dataSet.Jobs. Only the Jobs
    ''' table is cleared; other tables in the data set are untouched. The adapter opens the
    ''' connection if it is closed and closes it afterwards; an already open connection is left
    ''' open.
    ''' </summary>
    Public Overloads Overridable Function Fill(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IJobsTableAdapter.Fill
        ' Reassigned on every call, so the select built in InitAdapter is replaced before any
        ' load.
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataSet.Jobs.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataSet)
        Return returnValue
    End Function
    
    ''' <summary>
    ''' Same as the data set overload, but it loads straight into a table the caller supplies
    ''' rather than finding Jobs through the table mapping.
    ''' </summary>
    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)> _
    Public Overloads Overridable Function Fill(ByVal dataTable As MyEmployeesDataSet.JobsDataTable) As Integer Implements IJobsTableAdapter.Fill
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    ''' <summary>
    ''' Always returns a new, separate table, so ClearBeforeFill has no effect here; the row
    ''' count from Fill is discarded.
    ''' </summary>
    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)> _
    Public Overloads Overridable Function GetData() As MyEmployeesDataSet.JobsDataTable Implements IJobsTableAdapter.GetData
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),System.Data.OleDb.OleDbCommand)
        Dim dataTable As MyEmployeesDataSet.JobsDataTable = New MyEmployeesDataSet.JobsDataTable()
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    ''' <summary>
    ''' Returns the number of rows removed: 1 when the JobID exists, 0 when it does not. It
    ''' opens the shared connection itself, so the connection must be closed on entry, since
    ''' Open on an open connection throws. The Finally closes it even when the statement fails.
    ''' </summary>
    Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer Implements IJobsTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = p1
        Try
            Me.DeleteCommand.Connection.Open
            Return Me.DeleteCommand.ExecuteNonQuery
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Object form that the attribute marks as the default delete method for data-binding
    ''' designers; the value goes to the parameter as given.
    ''' </summary>
    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)> _
    Public Overloads Overridable Function Delete(ByVal p1 As Object) As Integer Implements IJobsTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = p1
        Try
            Me.DeleteCommand.Connection.Open
            Return Me.DeleteCommand.ExecuteNonQuery
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Returns the affected row count, 1 on success; the generated JobID is not returned, so
    ''' the caller gets no key from this call.
    ''' </summary>
    Public Overloads Overridable Function Insert(ByVal p1 As String) As Integer Implements IJobsTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = p1
        Try
            Me.InsertCommand.Connection.Open
            Return Me.InsertCommand.ExecuteNonQuery
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Object form that the attribute marks as the default insert method for data-binding
    ''' designers.
    ''' </summary>
    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)> _
    Public Overloads Overridable Function Insert(ByVal p1 As Object) As Integer Implements IJobsTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = p1
        Try
            Me.InsertCommand.Connection.Open
            Return Me.InsertCommand.ExecuteNonQuery
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Sets Title to p1 on the row whose JobID is p2, with no check on the old Title. Example:
    ''' Update("Manager", 3) returns 1 if job 3 exists and 0 otherwise.
    ''' </summary>
    Public Overloads Overridable Function Update(ByVal p1 As String, ByVal p2 As Integer) As Integer Implements IJobsTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = p1
        Me.UpdateCommand.Parameters(1).Value = p2
        Try
            Me.UpdateCommand.Connection.Open
            Return Me.UpdateCommand.ExecuteNonQuery
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Object form for designers; p1 is the new Title and p2 the JobID, in the same order as
    ''' the command's parameters.
    ''' </summary>
    <System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)> _
    Public Overloads Overridable Function Update(ByVal p1 As Object, ByVal p2 As Object) As Integer Implements IJobsTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = p1
        Me.UpdateCommand.Parameters(1).Value = p2
        Try
            Me.UpdateCommand.Connection.Open
            Return Me.UpdateCommand.ExecuteNonQuery
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function
    
    ''' <summary>
    ''' Sends every added, changed or deleted row of dataSet.Jobs through the adapter's insert,
    ''' update or delete command and returns how many rows were saved. Rows go one at a time,
    ''' and a concurrency conflict raises DBConcurrencyException. Rows already sent stay saved
    ''' unless an enclosing transaction is rolled back.
    ''' </summary>
    Public Overloads Overridable Function Update(ByVal dataSet As MyEmployeesDataSet) As Integer Implements IJobsTableAdapter.Update
        Return Me.Adapter.Update(dataSet, "Jobs")
    End Function
    
    ''' <summary>
    ''' Same as the data set form, but for a table passed directly.
    ''' </summary>
    Public Overloads Overridable Function Update(ByVal dataTable As MyEmployeesDataSet.JobsDataTable) As Integer Implements IJobsTableAdapter.Update
        Return Me.Adapter.Update(dataTable)
    End Function
    
    ''' <summary>
    ''' Saves only the listed rows, choosing each row's command from its RowState; unchanged
    ''' rows are skipped.
    ''' </summary>
    Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer Implements IJobsTableAdapter.Update
        Return Me.Adapter.Update(dataRows)
    End Function
    
    ''' <summary>
    ''' Wraps the single row in a one-element array so it follows the same path as the array
    ''' overload.
    ''' </summary>
    Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer Implements IJobsTableAdapter.Update
        Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
    End Function
End Class

End Namespace
