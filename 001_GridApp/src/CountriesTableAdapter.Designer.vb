Namespace MyEmployeesDataSetTableAdapters

<Global.System.ComponentModel.DataObjectAttribute(true),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true)>  _
Public Class CountriesTableAdapter
    Inherits Global.System.ComponentModel.Component
    Implements ICountriesTableAdapter
    
    Private m_DeleteCommand As Global.System.Data.OleDb.OleDbCommand
    
    Private m_InsertCommand As Global.System.Data.OleDb.OleDbCommand
    
    Private m_UpdateCommand As Global.System.Data.OleDb.OleDbCommand
    
    Private WithEvents m_adapter As Global.System.Data.OleDb.OleDbDataAdapter
    
    Private m_connection As Global.System.Data.OleDb.OleDbConnection
    
    Private m_commandCollection() As Global.System.Data.IDbCommand
    
    Private m_transaction As Global.System.Data.OleDb.OleDbTransaction
    
    Private m_clearBeforeFill As Boolean
    
    Public Sub New()
        MyBase.New
        Me.m_clearBeforeFill = true
    End Sub
    
    Private ReadOnly Property DeleteCommand() As Global.System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_DeleteCommand Is Nothing) Then
                Me.InitDeleteCommand
            End If
            Return Me.m_DeleteCommand
        End Get
    End Property
    
    Private ReadOnly Property InsertCommand() As Global.System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_InsertCommand Is Nothing) Then
                Me.InitInsertCommand
            End If
            Return Me.m_InsertCommand
        End Get
    End Property
    
    Private ReadOnly Property UpdateCommand() As Global.System.Data.OleDb.OleDbCommand
        Get
            If (Me.m_UpdateCommand Is Nothing) Then
                Me.InitUpdateCommand
            End If
            Return Me.m_UpdateCommand
        End Get
    End Property
    
    Private ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
        Get
            If (Me.m_adapter Is Nothing) Then
                Me.InitAdapter
            End If
            Return Me.m_adapter
        End Get
    End Property
    
    Friend ReadOnly Property Connection() As Global.System.Data.OleDb.OleDbConnection
        Get
            If (Me.m_connection Is Nothing) Then
                Me.InitConnection
            End If
            Return Me.m_connection
        End Get
    End Property
    
    Friend ReadOnly Property CommandCollection() As Global.System.Data.IDbCommand()
        Get
            If (Me.m_commandCollection Is Nothing) Then
                Me.InitCommandCollection
            End If
            Return Me.m_commandCollection
        End Get
    End Property
    
    Friend Property Transaction() As Global.System.Data.OleDb.OleDbTransaction
        Get
            Return Me.m_transaction
        End Get
        Set
            Dim oldTransaction As Global.System.Data.OleDb.OleDbTransaction = Me.m_transaction
            Me.m_transaction = value
            Dim i As Integer = 0
            Do While (i < Me.CommandCollection.Length)
                If (CType(Me.CommandCollection(i),Global.System.Data.OleDb.OleDbCommand).Transaction Is oldTransaction) Then
                    CType(Me.CommandCollection(i),Global.System.Data.OleDb.OleDbCommand).Transaction = Me.m_transaction
                End If
                i = (i + 1)
            Loop
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                If (Me.Adapter.DeleteCommand.Transaction Is oldTransaction) Then
                    Me.Adapter.DeleteCommand.Transaction = Me.m_transaction
                End If
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                If (Me.Adapter.InsertCommand.Transaction Is oldTransaction) Then
                    Me.Adapter.InsertCommand.Transaction = Me.m_transaction
                End If
            End If
            If ((Not (Me.Adapter) Is Nothing)  _
                        AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                If (Me.Adapter.UpdateCommand.Transaction Is oldTransaction) Then
                    Me.Adapter.UpdateCommand.Transaction = Me.m_transaction
                End If
            End If
        End Set
    End Property
    
    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me.m_clearBeforeFill
        End Get
        Set
            Me.m_clearBeforeFill = value
        End Set
    End Property
    
    Private Sub InitDeleteCommand()
        Me.m_DeleteCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_DeleteCommand.Connection = Me.Connection
        Me.m_DeleteCommand.CommandText = "DELETE FROM `Countries` WHERE ((`CountryID` = ?))"
        Me.m_DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_DeleteCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "CountryID", Global.System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitInsertCommand()
        Me.m_InsertCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_InsertCommand.Connection = Me.Connection
        Me.m_InsertCommand.CommandText = "INSERT INTO `Countries` (`Name`) VALUES (?)"
        Me.m_InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, false, Nothing))
    End Sub
    
    Private Sub InitUpdateCommand()
        Me.m_UpdateCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_UpdateCommand.Connection = Me.Connection
        Me.m_UpdateCommand.CommandText = "UPDATE `Countries` SET `Name` = ? WHERE ((`CountryID` = ?))"
        Me.m_UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p2", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "CountryID", Global.System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitAdapter()
        Me.m_adapter = New Global.System.Data.OleDb.OleDbDataAdapter
        Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
        tableMapping.SourceTable = "Table"
        tableMapping.DataSetTable = "Countries"
        tableMapping.ColumnMappings.Add("CountryID", "CountryID")
        tableMapping.ColumnMappings.Add("Name", "Name")
        Me.m_adapter.TableMappings.Add(tableMapping)
        Me.m_adapter.SelectCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_adapter.SelectCommand.Connection = Me.Connection
        Me.m_adapter.SelectCommand.CommandText = "SELECT CountryID, Name FROM Countries"
        Me.m_adapter.SelectCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_adapter.DeleteCommand.Connection = Me.Connection
        Me.m_adapter.DeleteCommand.CommandText = "DELETE FROM `Countries` WHERE ((`CountryID` = ?) AND ((? = 1 AND `Name` IS NULL) "& _ 
            "OR (`Name` = ?)))"
        Me.m_adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_adapter.DeleteCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "CountryID", Global.System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p2", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.DeleteCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p3", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.InsertCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_adapter.InsertCommand.Connection = Me.Connection
        Me.m_adapter.InsertCommand.CommandText = "INSERT INTO `Countries` (`Name`) VALUES (?)"
        Me.m_adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_adapter.InsertCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand = New Global.System.Data.OleDb.OleDbCommand
        Me.m_adapter.UpdateCommand.Connection = Me.Connection
        Me.m_adapter.UpdateCommand.CommandText = "UPDATE `Countries` SET `Name` = ? WHERE ((`CountryID` = ?) AND ((? = 1 AND `Name"& _ 
            "` IS NULL) OR (`Name` = ?)))"
        Me.m_adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
        Me.m_adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p1", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Current, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p2", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "CountryID", Global.System.Data.DataRowVersion.Original, false, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p3", Global.System.Data.OleDb.OleDbType.[Integer], 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, true, Nothing))
        Me.m_adapter.UpdateCommand.Parameters.Add(New Global.System.Data.OleDb.OleDbParameter("p4", Global.System.Data.OleDb.OleDbType.VarWChar, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), "Name", Global.System.Data.DataRowVersion.Original, false, Nothing))
    End Sub
    
    Private Sub InitConnection()
        Me.m_connection = New Global.System.Data.OleDb.OleDbConnection
        Dim returnValue As String = Nothing
        Dim mySettings As Global.System.Type = Nothing
        Dim typeResolver As Global.System.ComponentModel.Design.ITypeResolutionService = Nothing
        If (Not (Me.Site) Is Nothing) Then
            typeResolver = CType(Me.Site.GetService(GetType(Global.System.ComponentModel.Design.ITypeResolutionService)),Global.System.ComponentModel.Design.ITypeResolutionService)
        End If
        If (Not (typeResolver) Is Nothing) Then
            mySettings = typeResolver.GetType("GridApp.MySettings")
        Else
            mySettings = Global.System.Type.GetType("GridApp.MySettings")
        End If
        If (Not (mySettings) Is Nothing) Then
            Dim mySettingsProperty As Global.System.Reflection.PropertyInfo = mySettings.GetProperty("Value")
            Dim mySettingsPropertyValuePropertyInfo As Global.System.Reflection.PropertyInfo = mySettings.GetProperty("Connection3")
            Dim settingsValue As Object = mySettingsProperty.GetValue(Nothing, Nothing)
            returnValue = mySettingsPropertyValuePropertyInfo.GetValue(settingsValue, Nothing).ToString
        End If
        Me.m_connection.ConnectionString = returnValue
    End Sub
    
    Private Sub InitCommandCollection()
        Me.m_commandCollection = New Global.System.Data.IDbCommand(0) {}
        Me.m_commandCollection(0) = New Global.System.Data.OleDb.OleDbCommand
        CType(Me.m_commandCollection(0),Global.System.Data.OleDb.OleDbCommand).Connection = Me.Connection
        CType(Me.m_commandCollection(0),Global.System.Data.OleDb.OleDbCommand).CommandText = "SELECT CountryID, Name FROM Countries"
        CType(Me.m_commandCollection(0),Global.System.Data.OleDb.OleDbCommand).CommandType = Global.System.Data.CommandType.Text
    End Sub
    
    Public Overloads Overridable Function Fill(ByVal dataSet As MyEmployeesDataSet) As Integer Implements ICountriesTableAdapter.Fill
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),Global.System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataSet.Countries.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataSet)
        Return returnValue
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
    Public Overloads Overridable Function Fill(ByVal dataTable As MyEmployeesDataSet.CountriesDataTable) As Integer Implements ICountriesTableAdapter.Fill
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),Global.System.Data.OleDb.OleDbCommand)
        If (Me.m_clearBeforeFill = true) Then
            dataTable.Clear
        End If
        Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
        Return returnValue
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
    Public Overloads Overridable Function GetData() As MyEmployeesDataSet.CountriesDataTable Implements ICountriesTableAdapter.GetData
        Me.Adapter.SelectCommand = CType(Me.CommandCollection(0),Global.System.Data.OleDb.OleDbCommand)
        Dim dataTable As MyEmployeesDataSet.CountriesDataTable = New MyEmployeesDataSet.CountriesDataTable
        Me.Adapter.Fill(dataTable)
        Return dataTable
    End Function
    
    Public Overloads Overridable Function Delete(ByVal p1 As Integer) As Integer Implements ICountriesTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = CType(p1,Integer)
        Try 
            Me.DeleteCommand.Connection.Open
            Return Me.DeleteCommand.ExecuteNonQuery
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
    Public Overloads Overridable Function Delete(ByVal p1 As Object) As Integer Implements ICountriesTableAdapter.Delete
        Me.DeleteCommand.Parameters(0).Value = p1
        Try 
            Me.DeleteCommand.Connection.Open
            Return Me.DeleteCommand.ExecuteNonQuery
        Finally
            Me.DeleteCommand.Connection.Close
        End Try
    End Function
    
    Public Overloads Overridable Function Insert(ByVal p1 As String) As Integer Implements ICountriesTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = CType(p1,String)
        Try 
            Me.InsertCommand.Connection.Open
            Return Me.InsertCommand.ExecuteNonQuery
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
    Public Overloads Overridable Function Insert(ByVal p1 As Object) As Integer Implements ICountriesTableAdapter.Insert
        Me.InsertCommand.Parameters(0).Value = p1
        Try 
            Me.InsertCommand.Connection.Open
            Return Me.InsertCommand.ExecuteNonQuery
        Finally
            Me.InsertCommand.Connection.Close
        End Try
    End Function
    
    Public Overloads Overridable Function Update(ByVal p1 As String, ByVal p2 As Integer) As Integer Implements ICountriesTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = CType(p1,String)
        Me.UpdateCommand.Parameters(1).Value = CType(p2,Integer)
        Try 
            Me.UpdateCommand.Connection.Open
            Return Me.UpdateCommand.ExecuteNonQuery
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function
    
    <Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
    Public Overloads Overridable Function Update(ByVal p1 As Object, ByVal p2 As Object) As Integer Implements ICountriesTableAdapter.Update
        Me.UpdateCommand.Parameters(0).Value = p1
        Me.UpdateCommand.Parameters(1).Value = p2
        Try 
            Me.UpdateCommand.Connection.Open
            Return Me.UpdateCommand.ExecuteNonQuery
        Finally
            Me.UpdateCommand.Connection.Close
        End Try
    End Function
    
    Public Overloads Overridable Function Update(ByVal dataSet As MyEmployeesDataSet) As Integer Implements ICountriesTableAdapter.Update
        Return Me.Adapter.Update(dataSet, "Countries")
    End Function
    
    Public Overloads Overridable Function Update(ByVal dataTable As MyEmployeesDataSet.CountriesDataTable) As Integer Implements ICountriesTableAdapter.Update
        Return Me.Adapter.Update(dataTable)
    End Function
    
    Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer Implements ICountriesTableAdapter.Update
        Return Me.Adapter.Update(dataRows)
    End Function
    
    Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer Implements ICountriesTableAdapter.Update
        Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
    End Function
End Class

End Namespace
