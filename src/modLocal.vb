''' <summary>
''' Holds shared module state and helpers: passwords from the app config, the system name,
''' formatting of names to title case, and reads of proxy settings from the current user's registry.
''' The proxy getters build their key path from nomeSistema, so the field and the path must agree.
''' Two helpers query MySQL through Modulos.classMySQL.Consultar, one to look up a system ID by
''' prefix and one to probe whether a table can be read.
''' </summary>
Module modLocal

    Public senha_admin As String = Configuration.ConfigurationManager.AppSettings("SenhaAdmin")
    Public senha_nss As String = Configuration.ConfigurationManager.AppSettings("SenhaNss")
    ''' <summary>
    ''' Part of every proxy registry path below, so changing this text moves where the settings are
    ''' read from.
    ''' </summary>
    Public nomeSistema As String = "Medição .NET"
    ''' <summary>
    ''' Defaults to 0 until set elsewhere.
    ''' </summary>
    Public intIdEmpresa As Integer

    Public Function AjustarString(ByVal entrada As String) As String
        Dim strAux As String = ""
        Dim i As Integer
        Dim strS As String = ""

        ' The inner loop advances i past a whole word, so each pass of For handles one word, and
        ' Next skips the space that ended it.
        For i = 1 To entrada.Length

            Do While Mid(entrada, i, 1) <> " " And i <= entrada.Length
                strAux = strAux & Mid(entrada, i, 1)
                i = i + 1
            Loop

            ' Words longer than two letters get an initial capital, two-letter words go lowercase
            ' unless they end in a dot ("J." stays "J."), and single letters go uppercase; "JOAO
            ' DA SILVA" becomes "Joao da Silva".
            If strAux.Length > 0 Then
                If strAux.Length > 2 Then
                    strAux = UCase(Mid(strAux, 1, 1)) & LCase(Mid(strAux, 2))
                ElseIf strAux.Length = 2 Then
                    If Mid(strAux, 2, 1) = "." Then
                        strAux = UCase(strAux)
                    Else
                        strAux = LCase(strAux)
                    End If
                ElseIf strAux.Length = 1 Then
                    strAux = UCase(strAux)
                Else
                    strAux = LCase(strAux)
                End If
            End If

            ' A space is added only while i is before the last character, so the last word gets no
            ' trailing space.
            If i < entrada.Length Then
                strS = strS + strAux + " "
            Else
                strS = strS + strAux
            End If
            strAux = ""
        Next
        Return strS
    End Function

    Public Function GetProxyStatus() As Boolean
        ' The "0" default converts to False when the value is absent.
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Empresa Exemplo\" & nomeSistema & "\Proxy", "ProxyAtivo", "0")
    End Function

    Public Function GetProxyHost() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Empresa Exemplo\" & nomeSistema & "\Proxy", "ProxyHostname", "")
    End Function

    Public Function GetProxyPort() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Empresa Exemplo\" & nomeSistema & "\Proxy", "ProxyPort", "")
    End Function

    Public Function GetProxyUser() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Empresa Exemplo\" & nomeSistema & "\Proxy", "ProxyUsername", "")
    End Function

    Public Function GetProxyPass() As String
        ' The stored password goes through Crypt before being returned.
        Return Modulos.classPrincipal.Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Empresa Exemplo\" & nomeSistema & "\Proxy", "ProxyPassword", ""))
    End Function

    ''' <summary>
    ''' Pega o ID do Sitema na tabela NSS.
    ''' </summary>
    ''' <param name="pPrefixoTabelas">Prefixo do sistema (usado como filtro).</param>
    ''' <returns>Inteiro com o ID. 0 caso não ache.</returns>
    Public Function GetIdSistema(ByVal pPrefixoTabelas As String) As Integer
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset

        strSQL = "SELECT `id` "
        strSQL = strSQL & "FROM `nss`.`sistemas` "
        ' Backslashes and single quotes are escaped so the prefix stays inside the string literal.
        strSQL = strSQL & "WHERE `prefixo_tabelas` = '" & Replace(Replace(pPrefixoTabelas, "\", "\\"), "'", "''") & "' "

        If Modulos.classMySQL.Consultar(strSQL, rst, True, True) Then
            If rst.RecordCount > 0 Then
                Return rst.Fields("id").Value
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    Public Function IsIntegracaoOk(ByVal pDatabase As String, ByVal pTabela As String) As Boolean
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset

        strSQL = "SELECT * "
        ' Backticks are doubled so the names stay inside the quoted identifiers.
        strSQL = strSQL & "FROM `" & Replace(pDatabase, "`", "``") & "`.`" & Replace(pTabela, "`", "``") & "` "
        strSQL = strSQL & "LIMIT 1 "

        ' No rows are read; the result is just whether Consultar reports success.
        If Modulos.classMySQL.Consultar(strSQL, rst, False, True) Then
            Return True
        Else
            Return False
        End If

    End Function


End Module
