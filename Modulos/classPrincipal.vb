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
    ''' Empties every text box, unticks every check box and unselects every combo box of the form.
    ''' </summary>
    Public Shared Sub LimparForm(ByVal pControle As Control)
        For Each ctrl As Control In pControle.Controls
            If TypeOf ctrl Is TextBoxBase Then
                ctrl.Text = ""
            ElseIf TypeOf ctrl Is CheckBox Then
                CType(ctrl, CheckBox).Checked = False
            ElseIf TypeOf ctrl Is ComboBox Then
                CType(ctrl, ComboBox).SelectedIndex = -1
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
        Dim rs As New ADODB.Recordset
        Dim dados As New Text.StringBuilder
        If classMySQL.Consultar("SELECT * FROM " & pTabela & " WHERE `id` = " & pId, rs) AndAlso rs.RecordCount > 0 Then
            For i As Integer = 0 To rs.Fields.Count - 1
                dados.Append(rs.Fields(i).Name & "=" & ValidarCampo(rs.Fields(i), "NULL") & vbCrLf)
            Next
        End If
        Dim cmd As New ADODB.Command With {.ActiveConnection = classMySQL.dbConnection}
        cmd.CommandText = "INSERT INTO `" & strBD_Medicao & "`.`auditoria` (`tabela`, `id_registro`, `operacao`, `id_ordem_servico`, `id_uc`, `observacao`, `dados`, `id_usuario`, `data_hora`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, NOW())"
        For Each valor As Object In New Object() {pTabela, pId, pOperacao, pIdOrdemServico, pIdUc, pObservacao, dados.ToString, usuario.id}
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 0, valor))
        Next
        cmd.Execute()
    End Sub

End Class
