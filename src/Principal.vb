''' <summary>
''' The start: reads the settings, connects to the server, loads the user and shows the main
''' window.
''' </summary>
Public Module Principal

    Public strBD_Vida As String
    Public strBD_Fatd As String

    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        If Iniciar() Then Application.Run(New frmPrincipal)
    End Sub

    ''' <summary>
    ''' Everything the main window needs before it opens; False when the server or the user is
    ''' not there.
    ''' </summary>
    Public Function Iniciar() As Boolean
        Dim cfg = Configuration.ConfigurationManager.AppSettings
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        classPrincipal.strBD_Medicao = cfg("BD_Medicao")
        classPrincipal.strBD_Almox = cfg("BD_Almox")
        classPrincipal.strBancoDados = cfg("BancoDados")
        classPrincipal.strPrefixoTabelas = cfg("PrefixoTabelas")
        classPrincipal.strTituloMensagem = cfg("TituloMensagem")
        strBD_Vida = cfg("BD_Vida")
        strBD_Fatd = cfg("BD_Fatd")
        modLocal.intIdEmpresa = CInt(cfg("IdEmpresa"))
        Try
            classMySQL.Conectar(cfg("Servidor"), cfg("Porta"), cfg("Usuario"), cfg("Senha"), classPrincipal.strBancoDados)
        Catch ex As Exception
            MsgBox("Não foi possível conectar ao servidor:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
            Return False
        End Try
        Dim rs = classPrincipal.ComandoParametrizado("SELECT `id`, `login` FROM `nss`.`usuarios` WHERE `login` = ?", cfg("Login")).Execute()
        If rs.RecordCount > 0 Then
            classPrincipal.usuario.id = rs.Fields("id").Value
            classPrincipal.usuario.login = rs.Fields("login").Value
            Return True
        End If
        MsgBox("Usuário não cadastrado: " & cfg("Login"), MsgBoxStyle.Critical, classPrincipal.strTituloMensagem)
        Return False
    End Function

End Module
