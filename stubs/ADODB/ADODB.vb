' Stand-in for Microsoft's ADODB COM library, which can't be had here: only the members that the
' program calls, handing the work on to MySqlConnector against the MySQL (MariaDB) server.

Public Enum DataTypeEnum
    adVarChar = 200
End Enum

Public Enum ParameterDirectionEnum
    adParamInput = 1
End Enum

Public Class Connection

    Friend Conexao As MySqlConnection

    ''' <summary>
    ''' Opens a MySQL connection string, or an ODBC one (DRIVER=...;DBQ=service;UID=...;PWD=...),
    ''' whose service is read as a database of the same server.
    ''' </summary>
    Public Sub Open(ByVal pConnectionString As String, Optional ByVal pServidorOdbc As String = "")
        Dim cs As New System.Data.Common.DbConnectionStringBuilder()
        cs.ConnectionString = pConnectionString
        If cs.ContainsKey("DBQ") Then
            Dim mysql As New MySqlConnectionStringBuilder(pServidorOdbc)
            mysql.Database = cs("DBQ").ToString()
            mysql.UserID = cs("UID").ToString()
            mysql.Password = cs("PWD").ToString()
            pConnectionString = mysql.ConnectionString
        End If
        Conexao = New MySqlConnection(pConnectionString)
        Conexao.Open()
    End Sub

    Public Sub Close()
        If Conexao IsNot Nothing Then Conexao.Close()
    End Sub

    Public Function Execute(ByVal pSql As String, Optional ByRef pRecordsAffected As Integer = 0) As Integer
        Using cmd As New MySqlCommand(pSql, Conexao)
            pRecordsAffected = cmd.ExecuteNonQuery()
        End Using
        Return pRecordsAffected
    End Function

End Class

Public Class Field

    Private ReadOnly rs As Recordset
    Public ReadOnly Property Name As String

    Friend Sub New(ByVal pRs As Recordset, ByVal pName As String)
        rs = pRs
        Name = pName
    End Sub

    Public ReadOnly Property Value As Object
        Get
            Return rs.Tabela.Rows(rs.Posicao)(Name)
        End Get
    End Property

End Class

Public Class Fields

    Private ReadOnly rs As Recordset

    Friend Sub New(ByVal pRs As Recordset)
        rs = pRs
    End Sub

    Default Public ReadOnly Property Item(ByVal pIndex As Object) As Field
        Get
            If TypeOf pIndex Is String Then Return New Field(rs, rs.Tabela.Columns(CStr(pIndex)).ColumnName)
            Return New Field(rs, rs.Tabela.Columns(CInt(pIndex)).ColumnName)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return rs.Tabela.Columns.Count
        End Get
    End Property

End Class

''' <summary>
''' A static, client-side recordset: Open reads every row at once.
''' </summary>
Public Class Recordset

    Friend Tabela As DataTable
    Friend Posicao As Integer

    Public Sub Open(ByVal pSql As String, ByVal pConnection As Connection)
        Tabela = New DataTable()
        Using cmd As New MySqlCommand(pSql, pConnection.Conexao)
            Using dr = cmd.ExecuteReader()
                Tabela.Load(dr)
            End Using
        End Using
        Posicao = 0
    End Sub

    Public ReadOnly Property Fields As Fields
        Get
            Return New Fields(Me)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndex As Object) As Field
        Get
            Return Fields(pIndex)
        End Get
    End Property

    Public ReadOnly Property State As Integer
        Get
            Return If(Tabela Is Nothing, 0, 1)
        End Get
    End Property

    Public ReadOnly Property RecordCount As Integer
        Get
            Return Tabela.Rows.Count
        End Get
    End Property

    Public ReadOnly Property EOF As Boolean
        Get
            Return Posicao >= Tabela.Rows.Count
        End Get
    End Property

    Public Sub MoveNext()
        Posicao += 1
    End Sub

    Public Sub Close()
        Tabela = Nothing
    End Sub

    ''' <summary>
    ''' The rows as a DataTable, for the places that fill a grid from a recordset.
    ''' </summary>
    Public Function ToDataTable() As DataTable
        Return Tabela.Copy()
    End Function

End Class

Public Class Parameter
    Public Property Value As Object
End Class

Public Class Parameters
    Inherits List(Of Parameter)

    Public Sub Append(ByVal pParameter As Parameter)
        Add(pParameter)
    End Sub
End Class

Public Class Command

    Public Property ActiveConnection As Connection
    Public Property CommandText As String
    Public ReadOnly Property Parameters As New Parameters

    Public Function CreateParameter(ByVal pName As String, ByVal pType As DataTypeEnum, ByVal pDirection As ParameterDirectionEnum, ByVal pSize As Integer, ByVal pValue As Object) As Parameter
        Return New Parameter With {.Value = pValue}
    End Function

    ''' <summary>
    ''' Runs CommandText, binding each ? in order to the appended parameters; the rows it returns,
    ''' if any, come back as an open recordset.
    ''' </summary>
    Public Function Execute() As Recordset
        Dim rs As New Recordset With {.Tabela = New DataTable()}
        Using cmd As New MySqlCommand(CommandText, ActiveConnection.Conexao)
            For Each p In Parameters
                cmd.Parameters.Add(New MySqlParameter() With {.Value = p.Value})
            Next
            Using dr = cmd.ExecuteReader()
                rs.Tabela.Load(dr)
            End Using
        End Using
        Return rs
    End Function

End Class
