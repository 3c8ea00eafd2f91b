''' <summary>
''' The program's one connection to the MySQL server, and the calls that run SQL on it.
''' </summary>
Public Class classMySQL

    Public Shared dbConnection As ADODB.Connection
    ' The server the Oracle stand-in is reached on (see ConectarOracle).
    Private Shared strConexao As String

    ''' <summary>
    ''' Opens dbConnection on the server, with pBancoDados as its default database.
    ''' </summary>
    Public Shared Sub Conectar(ByVal pServidor As String, ByVal pPorta As String, ByVal pUsuario As String, ByVal pSenha As String, ByVal pBancoDados As String)
        dbConnection = New ADODB.Connection
        strConexao = "Server=" & pServidor & ";Port=" & pPorta & ";User ID=" & pUsuario & ";Password=" & pSenha & ";Database=" & pBancoDados & ";CharSet=utf8mb4;ConvertZeroDateTime=true"
        dbConnection.Open(strConexao)
    End Sub

    ''' <summary>
    ''' Runs a statement that returns no rows. pMostrarErro shows a failure to the user, and
    ''' pRegistrarErro writes it to the trace. pLinhasAfetadas gets the count of rows changed.
    ''' pValores, if given, are bound in order to the statement's ? marks; that path leaves
    ''' pLinhasAfetadas as it was.
    ''' </summary>
    Public Shared Function Executar(ByVal pSQL As String, ByVal pMostrarErro As Boolean, ByVal pRegistrarErro As Boolean, ByRef pLinhasAfetadas As Integer, ByVal ParamArray pValores() As Object) As Boolean
        Try
            If pValores.Length > 0 Then
                classPrincipal.ComandoParametrizado(pSQL, pValores).Execute()
            Else
                dbConnection.Execute(pSQL, pLinhasAfetadas)
            End If
            Return True
        Catch ex As Exception
            Falha(ex, pSQL, pMostrarErro, pRegistrarErro)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs a query and opens its rows in rs.
    ''' </summary>
    Public Shared Function Consultar(ByVal pSQL As String, ByRef rs As ADODB.Recordset, Optional ByVal pMostrarErro As Boolean = True, Optional ByVal pRegistrarErro As Boolean = True) As Boolean
        Return Abrir(pSQL, rs, dbConnection, pMostrarErro, pRegistrarErro)
    End Function

    Private Shared Function Abrir(ByVal pSQL As String, ByRef rs As ADODB.Recordset, ByVal pConexao As ADODB.Connection, ByVal pMostrarErro As Boolean, ByVal pRegistrarErro As Boolean) As Boolean
        Try
            If rs Is Nothing Then rs = New ADODB.Recordset
            rs.Open(pSQL, pConexao)
            Return True
        Catch ex As Exception
            Falha(ex, pSQL, pMostrarErro, pRegistrarErro)
            Return False
        End Try
    End Function

    Private Shared Sub Falha(ByVal ex As Exception, ByVal pSQL As String, ByVal pMostrarErro As Boolean, ByVal pRegistrarErro As Boolean)
        If pRegistrarErro Then Trace.WriteLine(ex.Message & " [" & pSQL & "]")
        If pMostrarErro Then MsgBox("Erro ao acessar o banco de dados:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
    End Sub

    Public Shared dbConnectionOracle As ADODB.Connection

    ''' <summary>
    ''' Opens dbConnectionOracle on the Oracle service through its ODBC driver.
    ''' </summary>
    Public Shared Function ConectarOracle(ByVal pDriver As String, ByVal pServico As String, ByVal pUsuario As String, ByVal pSenha As String) As Boolean
        Try
            dbConnectionOracle = New ADODB.Connection
            dbConnectionOracle.Open("DRIVER={" & pDriver & "};DBQ=" & pServico & ";UID=" & pUsuario & ";PWD=" & pSenha, strConexao)
            Return True
        Catch ex As Exception
            Falha(ex, pServico, True, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' As Consultar, on the Oracle connection.
    ''' </summary>
    Public Shared Function ConsultarOracle(ByVal pSQL As String, ByRef rs As ADODB.Recordset, ByVal pMostrarErro As Boolean, ByVal pRegistrarErro As Boolean) As Boolean
        Return Abrir(pSQL, rs, dbConnectionOracle, pMostrarErro, pRegistrarErro)
    End Function

    Public Shared Sub DesconectarOracle()
        If dbConnectionOracle IsNot Nothing Then dbConnectionOracle.Close()
    End Sub

End Class
