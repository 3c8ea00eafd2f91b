''' <summary>
''' What the whole program shares: the logged-in user, the database names and the helpers the
''' forms call.
''' </summary>
Public Class classPrincipal

    Public Class clsUsuario
        Public id As Integer
        Public login As String = ""
    End Class

    Public Shared usuario As New clsUsuario
    Public Shared strBD_Medicao As String = ""
    Public Shared strBD_Almox As String = ""
    Public Shared strBancoDados As String = ""
    Public Shared strPrefixoTabelas As String = ""
    Public Shared strTituloMensagem As String = ""

    ''' <summary>
    ''' The id of the row that the last INSERT on this connection created.
    ''' </summary>
    Public Shared Function GetLastInsertID(ByVal pTabela As String) As Integer
        Dim rs As New ADODB.Recordset
        If classMySQL.Consultar("SELECT LAST_INSERT_ID() AS `id`", rs) AndAlso rs.RecordCount > 0 Then Return CInt(rs.Fields("id").Value)
        Return 0
    End Function

    ''' <summary>
    ''' A number typed in the local format, as a MySQL literal: "3,5" gives 3.5, "" gives NULL.
    ''' </summary>
    Public Shared Function SetDoubleMySql(ByVal pValor As Object) As String
        If IsDBNull(pValor) OrElse pValor Is Nothing OrElse pValor.ToString.Trim = "" Then Return "NULL"
        Return Convert.ToDouble(pValor).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Text made safe inside a quoted MySQL literal; pMaiusculas also turns it upper case.
    ''' </summary>
    Public Shared Function SetStringMySql(ByVal pValor As String, ByVal pMaiusculas As Boolean) As String
        pValor = (pValor & "").Replace("\", "\\").Replace("'", "''")
        If pMaiusculas Then pValor = pValor.ToUpper
        Return pValor
    End Function

    ''' <summary>
    ''' KeyPress filter: lets through digits and control keys (and a minus sign first, when
    ''' pNegativo); any other key is dropped.
    ''' </summary>
    Public Shared Sub SomenteInteger(ByRef pKeyChar As Char, ByVal pCaixa As TextBox, ByVal pNegativo As Boolean)
        If Char.IsDigit(pKeyChar) OrElse Char.IsControl(pKeyChar) Then Exit Sub
        If pNegativo AndAlso pKeyChar = "-"c AndAlso pCaixa.SelectionStart = 0 AndAlso Not pCaixa.Text.Contains("-") Then Exit Sub
        pKeyChar = Nothing
    End Sub

    ''' <summary>
    ''' As SomenteInteger, also letting through one decimal separator; a "." or "," typed becomes
    ''' the local one.
    ''' </summary>
    Public Shared Sub SomenteDouble(ByRef pKeyChar As Char, ByVal pCaixa As TextBox, ByVal pNegativo As Boolean)
        Dim separador As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If (pKeyChar = "."c OrElse pKeyChar = ","c) AndAlso Not pCaixa.Text.Contains(separador) Then
            pKeyChar = separador(0)
            Exit Sub
        End If
        SomenteInteger(pKeyChar, pCaixa, pNegativo)
    End Sub

    Private Const strAlfabetoCrypt As String = "!""#$%&()*+,-./0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[]^_`abcdefghijklmnopqrstuvwxyz{|}~"

    ''' <summary>
    ''' Reversible: each character of the alphabet is mirrored around a point that moves with its
    ''' position, so the same call encrypts and decrypts. The result holds no quote nor backslash.
    ''' </summary>
    Public Shared Function Crypt(ByVal pTexto As String) As String
        Dim n As Integer = strAlfabetoCrypt.Length
        Dim resultado As New Text.StringBuilder
        For i As Integer = 0 To (pTexto & "").Length - 1
            Dim posicao As Integer = strAlfabetoCrypt.IndexOf(pTexto(i))
            If posicao < 0 Then
                resultado.Append(pTexto(i))
            Else
                resultado.Append(strAlfabetoCrypt(((i * 7 + 13 - posicao) Mod n + n) Mod n))
            End If
        Next
        Return resultado.ToString
    End Function

    ''' <summary>
    ''' Empties every text box and list view, unticks every check box and every date picker that
    ''' shows one, and unselects every combo box of the form.
    ''' </summary>
    Public Shared Sub LimparForm(ByVal pControle As Control)
        For Each ctrl As Control In pControle.Controls
            If TypeOf ctrl Is TextBoxBase Then
                ctrl.Text = ""
            ElseIf TypeOf ctrl Is CheckBox Then
                CType(ctrl, CheckBox).Checked = False
            ElseIf TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).SelectedIndex = -1
            ElseIf TypeOf ctrl Is ListView Then
                CType(ctrl, ListView).Items.Clear()
            ElseIf TypeOf ctrl Is DateTimePicker AndAlso CType(ctrl, DateTimePicker).ShowCheckBox Then
                CType(ctrl, DateTimePicker).Checked = False
            End If
            LimparForm(ctrl)
        Next
    End Sub

    ''' <summary>
    ''' The message listing the required controls left empty; "" when all are filled.
    ''' </summary>
    Public Shared Function TestarCampos(ByVal pControles() As Control) As String
        Dim mensagem As String = ""
        For Each ctrl As Control In pControles
            If ctrl.Text.Trim = "" Then mensagem &= vbCrLf & " - " & Mid(ctrl.Name, 4)
        Next
        If mensagem = "" Then Return ""
        Return "Por favor, preencha os campos:" & mensagem
    End Function

    ''' <summary>
    ''' The server's clock.
    ''' </summary>
    Public Shared Function GetDataHoraMySQL() As Date
        Dim rs As New ADODB.Recordset
        If classMySQL.Consultar("SELECT NOW() AS `agora`", rs) Then Return CDate(rs.Fields("agora").Value)
        Return Now
    End Function

    ''' <summary>
    ''' The value of pCampo in the first row of pTabela that meets pCriterio; pPadrao when there is
    ''' none or it is NULL.
    ''' </summary>
    Public Shared Function GetValorCampoTabela(ByVal pCampo As String, ByVal pTabela As String, ByVal pCriterio As String, ByVal pPadrao As String, ByVal pMostrarErro As Boolean) As String
        Dim rs As New ADODB.Recordset
        If classMySQL.Consultar("SELECT " & pCampo & " FROM " & pTabela & " WHERE " & pCriterio & " LIMIT 1", rs, pMostrarErro) AndAlso rs.RecordCount > 0 AndAlso Not IsDBNull(rs.Fields(0).Value) Then
            Return rs.Fields(0).Value.ToString
        End If
        Return pPadrao
    End Function

    ''' <summary>
    ''' True when pTabela has a row that meets pCriterio.
    ''' </summary>
    Public Shared Function VerificaRegistroTabela(ByVal pCampos As String, ByVal pTabela As String, ByVal pCriterio As String) As Boolean
        Dim rs As New ADODB.Recordset
        Return classMySQL.Consultar("SELECT " & pCampos & " FROM " & pTabela & " WHERE " & pCriterio & " LIMIT 1", rs) AndAlso rs.RecordCount > 0
    End Function

    ''' <summary>
    ''' A command on dbConnection that binds each ? of pSQL, in order, to the values given.
    ''' </summary>
    Public Shared Function ComandoParametrizado(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command With {.ActiveConnection = classMySQL.dbConnection, .CommandText = pSQL}
        For Each valor In pValores
            cmd.Parameters.Append(cmd.CreateParameter("p", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, valor))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' The value of the setting pNome (of the user and computer given, "" for everyone) in the
    ''' table configuracoes; pPadrao when it is not there.
    ''' </summary>
    Public Shared Function GetConfig(ByVal pNome As String, ByVal pPadrao As String, ByVal pUsuario As String, ByVal pComputador As String) As String
        Dim rs = ComandoParametrizado("SELECT `valor` FROM `configuracoes` WHERE `nome` = ? AND `usuario` = ? AND `computador` = ?", pNome, pUsuario, pComputador).Execute()
        If rs.RecordCount > 0 AndAlso Not IsDBNull(rs.Fields(0).Value) Then Return rs.Fields(0).Value.ToString
        Return pPadrao
    End Function

    ''' <summary>
    ''' Writes the setting pNome in the table configuracoes: a new row, or the new value of the
    ''' row already there for that user and computer.
    ''' </summary>
    Public Shared Sub SetConfig(ByVal pNome As String, ByVal pTipo As String, ByVal pValor As String, ByVal pValorPadrao As String, ByVal pDescricao As String, ByVal pNivel As Integer, ByVal pUsuario As String, ByVal pComputador As String)
        ComandoParametrizado("INSERT INTO `configuracoes` (`nome`, `tipo`, `valor`, `valor_padrao`, `descricao`, `nivel`, `usuario`, `computador`) VALUES (?, ?, ?, ?, ?, ?, ?, ?) " &
                      "ON DUPLICATE KEY UPDATE `valor` = VALUES(`valor`)", pNome, pTipo, pValor, pValorPadrao, pDescricao, pNivel, pUsuario, pComputador).Execute()
    End Sub

    ''' <summary>
    ''' The name of the Oracle ODBC driver installed on this computer (Windows lists them in the
    ''' registry, unixODBC in the odbcinst.ini of ODBCSYSINI or /etc); "" when there is none.
    ''' </summary>
    Public Shared Function GetOracleDriver(ByVal pMostrarErro As Boolean) As String
        Dim drivers As New List(Of String)
        Dim chave = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers")
        If chave IsNot Nothing Then drivers.AddRange(chave.GetValueNames())
        Dim ini As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("ODBCSYSINI"), "/etc"), "odbcinst.ini")
        If IO.File.Exists(ini) Then drivers.AddRange(From linha In IO.File.ReadAllLines(ini) Where linha.Trim.StartsWith("[") Select linha.Trim.Trim("["c, "]"c))
        Dim driver As String = drivers.FirstOrDefault(Function(d) d.ToLower.Contains("oracle"))
        If driver IsNot Nothing Then Return driver
        If pMostrarErro Then MsgBox("Nenhum driver ODBC do Oracle instalado.", MsgBoxStyle.Exclamation, strTituloMensagem)
        Return ""
    End Function

    ''' <summary>
    ''' The folder of tnsnames.ora, as Oracle finds it: TNS_ADMIN, else ORACLE_HOME\network\admin;
    ''' "" when neither is set.
    ''' </summary>
    Public Shared Function GetTNSNAMESORACaminho() As String
        If Environment.GetEnvironmentVariable("TNS_ADMIN") <> "" Then Return Environment.GetEnvironmentVariable("TNS_ADMIN")
        If Environment.GetEnvironmentVariable("ORACLE_HOME") <> "" Then Return IO.Path.Combine(Environment.GetEnvironmentVariable("ORACLE_HOME"), "network", "admin")
        Return ""
    End Function

    ''' <summary>
    ''' The services that tnsnames.ora names (each entry starting a line: NAME = ...).
    ''' </summary>
    Public Function LoadTNSNames() As List(Of String)
        Dim arquivo As String = IO.Path.Combine(GetTNSNAMESORACaminho(), "tnsnames.ora")
        If Not IO.File.Exists(arquivo) Then Return New List(Of String)
        Return (From m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(arquivo), "^([A-Za-z][\w.-]*)\s*=", Text.RegularExpressions.RegexOptions.Multiline) Select m.Groups(1).Value).ToList()
    End Function

    ''' <summary>
    ''' True when the server holds a database of that name.
    ''' </summary>
    Public Shared Function VerificaSeExisteDabaBase(ByVal pBancoDados As String) As Boolean
        Return ComandoParametrizado("SELECT `SCHEMA_NAME` FROM `information_schema`.`SCHEMATA` WHERE `SCHEMA_NAME` = ?", pBancoDados).Execute().RecordCount > 0
    End Function

    ''' <summary>
    ''' The data of a report's header: its title, subtitle and third line, with the company's name
    ''' from the company database's `empresa`.
    ''' </summary>
    Public Shared Function GetCabecalhoRelatorio(ByVal pTitulo As String, ByVal pSubtitulo As String, ByVal pComplemento As String) As ADODB.Recordset
        Return ComandoParametrizado("SELECT `nome` AS `empresa`, ? AS `titulo`, ? AS `subtitulo`, ? AS `complemento` FROM `empresa` ORDER BY `id_empresa` LIMIT 1", pTitulo, pSubtitulo, pComplemento).Execute()
    End Function

    ''' <summary>
    ''' Writes a tracking row: what the logged-in user did, at the server's time.
    ''' </summary>
    Public Shared Sub GravaRastreamento(ByVal pDescricao As String)
        ComandoParametrizado("INSERT INTO `nss`.`rastreamento` (`id_usuario`, `data_hora`, `descricao`) VALUES (?, NOW(), ?)", usuario.id, pDescricao).Execute()
    End Sub

    ''' <summary>
    ''' The field's value as text; pPadrao when it is NULL.
    ''' </summary>
    Public Shared Function ValidarCampo(ByVal pCampo As ADODB.Field, ByVal pPadrao As String) As String
        If IsDBNull(pCampo.Value) OrElse pCampo.Value Is Nothing Then Return pPadrao
        Return pCampo.Value.ToString
    End Function

    ''' <summary>
    ''' Writes an audit row with the record's whole content as it stands now: "O" before a change,
    ''' "I" after an insert, "U" after an update.
    ''' </summary>
    Public Shared Sub SalvarAuditoria(ByVal pTabela As String, ByVal pId As Integer, ByVal pOperacao As String, ByVal pIdOrdemServico As Integer, ByVal pIdUc As Integer, ByVal pObservacao As String)
        Dim rs = ComandoParametrizado("SELECT * FROM " & pTabela & " WHERE `id` = ?", pId).Execute()
        Dim dados As New Text.StringBuilder
        If rs.RecordCount > 0 Then
            For i As Integer = 0 To rs.Fields.Count - 1
                dados.Append(rs.Fields(i).Name & "=" & ValidarCampo(rs.Fields(i), "NULL") & vbCrLf)
            Next
        End If
        ComandoParametrizado("INSERT INTO `" & strBD_Medicao & "`.`auditoria` (`tabela`, `id_registro`, `operacao`, `id_ordem_servico`, `id_uc`, `observacao`, `dados`, `id_usuario`, `data_hora`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, NOW())",
                             pTabela, pId, pOperacao, pIdOrdemServico, pIdUc, pObservacao, dados.ToString, usuario.id).Execute()
    End Sub

End Class
