''' <summary>
''' Each Pesquisar method opens the shared search window for one catalogue. It creates a new
''' frmPesquisaSimples, fills properties p0 to p10 with the title, the caller, the FROM text, the
''' optional criterion, the default order and that catalogue's three column arrays, and shows it.
''' All methods are Subs, so nothing is returned. Every method sets p9RetornarResultado to True and
''' leaves p10GroupBy empty.
''' </summary>
Public Class modPesquisa

#Region "Colunas de Pesquisa"
    ''' <summary>
    ''' Each catalogue has three arrays that are read together. The p6 array has one row per visible
    ''' column: header text, then alignment, where D is right, E is left and C is centre. The p7
    ''' array lists the select expressions, and any hidden expression must come before the visible
    ''' ones. The p8 array lists the expressions the user may filter on. Adding a column means
    ''' touching p6, p7 and p8 together. These three uc arrays are declared without a type, so they
    ''' are Object and are converted only when they are assigned to the form at run time.
    ''' </summary>
    Private Shared p6_uc_colunas = {{"Código", "D"}, {"Nome", "E"}, {"Sequência", "D"}, {"Rota", "D"}, {"Grupo", "D"}}
    Private Shared p7_uc_colunasLista = {"`id`", "`nome`", "`sequencia`", "`rota`", "`grupo`"}
    ''' <summary>
    ''' This does not copy the array. Both names refer to the same array object, so changing an
    ''' element through one also changes the other. Shared fields are initialised in the order they
    ''' are written, so this line must stay below the p7 line; above it, it would pick up Nothing.
    ''' </summary>
    Private Shared p8_uc_colunasFiltro = p7_uc_colunasLista

    Private Shared p6_corrente_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Corrente Mínima", "D"}, {"Corrente Máxima", "D"}, {"Unidade", "C"}, {"Ativo", "C"}}
    ''' <summary>
    ''' The ativo flag is shown as text: 0 becomes 'Não', 1 becomes 'Sim', and any other value
    ''' becomes '-'. NULL also gives '-', because a comparison with NULL is never true and both IFs
    ''' fall through. CONVERT ... USING utf8 sets the character set of the resulting text. This
    ''' expression is repeated in every catalogue with an ativo column, so a change in meaning has
    ''' to be made in each p7 and p8 pair.
    ''' </summary>
    Private Shared p7_corrente_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`corrente_minima`", "`corrente_maxima`", "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Each filter entry repeats the p7 expression at the same position, without its AS alias. An
    ''' alias such as `ativo` cannot be referenced in a WHERE clause, so a filter has to carry the
    ''' whole expression. When a p7 expression changes, change its p8 twin the same way.
    ''' </summary>
    Private Shared p8_corrente_colunasFiltro() As String = {"`id`", "`descricao`", "`corrente_minima`", "`corrente_maxima`", "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_disjuntor_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_disjuntor_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_disjuntor_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_fabricante_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_fabricante_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_fabricante_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_formacaoRamal_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_formacaoRamal_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_formacaoRamal_colunasFiltro() As String = {"`id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_Ramal_colunas(,) As String = {{"Código", "D"}, {"Cód Almox", "D"}, {"Descrição", "E"}, {"Fase", "C"}, {"Tipo Ligação", "C"}, {"Ativo", "C"}}
    ''' <summary>
    ''' Fase joins the four phase columns with no separator; for example, 'A', 'B', '' and 'N' give
    ''' 'ABN'. In MySQL, CONCAT returns NULL when any argument is NULL, so one NULL phase column
    ''' blanks the whole Fase cell.
    ''' </summary>
    Private Shared p7_Ramal_colunasLista() As String = {"`id` AS `id`", "`id_almox` AS `id_almox`", "`descricao_almox`", "convert(concat(fase_a,fase_b,fase_c,fase_n) using utf8) as fase", "`tipo_ligacao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Only Código, Descrição and Ativo are offered as filters here. Cód Almox, Fase and Tipo
    ''' Ligação are listed but cannot be filtered on.
    ''' </summary>
    Private Shared p8_Ramal_colunasFiltro() As String = {"`id`", "`descricao_almox`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_fornec_colunas(,) As String = {{"Código", "D"}, {"Nome", "E"}, {"Tipo", "C"}, {"CNPJ", "E"}, {"Cidade", "E"}, {"UF", "C"}}
    Private Shared p7_fornec_colunasLista() As String = {"`id` AS `id`", "`nome`", "`tipo`", "`cnpj`", "`municipio`", "`uf`"}
    Private Shared p8_fornec_colunasFiltro() As String = {"`id`", "`nome`", "`tipo`", "`cnpj`", "`municipio`", "`uf`"}

    Private Shared p6_grandezaMedida_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_grandezaMedida_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_grandezaMedida_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_isolacaoRamal_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_isolacaoRamal_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_isolacaoRamal_colunasFiltro() As String = {"`id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_local_colunas(,) As String = {{"Código", "D"}, {"Nome", "E"}}
    Private Shared p7_local_colunasLista() As String = {"`id` AS `id`", "`descricao`"}
    Private Shared p8_local_colunasFiltro() As String = {"`id`", "`descricao`"}

    Private Shared p6_materialAlmox_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Unid", "E"}}
    Private Shared p7_materialAlmox_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`unidade`"}
    Private Shared p8_materialAlmox_colunasFiltro() As String = {"`id`", "`descricao`", "`unidade`"}

    Private Shared p6_materialRamal_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_materialRamal_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_materialRamal_colunasFiltro() As String = {"`id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' There are 18 headers, matched by position with the 18 p7 expressions. The last three
    ''' describe the linked consumer unit and are empty for a meter with no uc.
    ''' </summary>
    Private Shared p6_medidor_colunas(,) As String = {{"Código", "D"}, {"Número", "E"}, {"Modelo", "E"}, {"Data de Fabricação", "C"}, _
                                           {"Fase de Ligação", "C"}, {"Nº Dígitos", "D"}, {"Tipo", "E"}, {"Fabricante", "E"}, _
                                           {"Corrente", "E"}, {"Tensão", "E"}, {"Tipo de Fase", "E"}, _
                                           {"Tipo de Padrão de Medição", "E"}, {"Disjuntor", "E"}, {"Situação", "E"}, {"Grandeza de Medida", "E"}, _
                                           {"Código UC", "D"}, {"Zona, Livro e Conta", "E"}, {"Nome", "E"}}
    ''' <summary>
    ''' The meter and the consumer unit both have an `id`, so the uc columns get their own aliases
    ''' `id_uc`, `zlc_uc` and `nome_uc`. Without these aliases the result would hold two columns
    ''' named id. zlc is shown as three dotted groups: the first 3 characters, characters 4 and 5,
    ''' and the last 6. For example, '12345678901' shows as '123.45.678901'. The layout expects 11
    ''' characters. For a meter with no uc, zlc is NULL, and CONCAT then returns NULL for the whole
    ''' expression.
    ''' </summary>
    Private Shared p7_medidor_colunasLista() As String = {"`md`.`id` AS `id`", "`md`.`numero`", "`md`.`modelo`", "`md`.`data_fabricacao`", _
                                               "`md`.`fase_ligacao`", "`md`.`numero_digitos`", "`md`.`descricao_tipo_medidor`", _
                                               "`md`.`descricao_fabricante`", "`md`.`descricao_corrente`", "`md`.`descricao_tensao`", _
                                               "`md`.`descricao_tipo_fase`", "`md`.`descricao_tipo_padrao_medicao`", "`md`.`descricao_disjuntor`", _
                                               "`md`.`situacao`", "`md`.`descricao_tipo_grandeza_medida`", _
                                               "`uc`.`id` AS `id_uc`", "CONVERT(CONCAT(LEFT(`uc`.`zlc`, 3), '.', MID(`uc`.`zlc`, 4, 2), '.', RIGHT(`uc`.`zlc`, 6)) USING utf8) AS `zlc_uc`", "`uc`.`nome` AS `nome_uc`"}
    ''' <summary>
    ''' Every entry is qualified with `md` or `uc`, so these filters only resolve against the FROM
    ''' text built in PesquisarMedidor. The qualifiers are needed because `id` exists in both tables
    ''' and would be ambiguous bare.
    ''' </summary>
    Private Shared p8_medidor_colunasFiltro() As String = {"`md`.`id`", "`md`.`numero`", "`md`.`modelo`", "`md`.`data_fabricacao`", _
                                                "`md`.`fase_ligacao`", "`md`.`numero_digitos`", "`md`.`descricao_tipo_medidor`", _
                                                "`md`.`descricao_fabricante`", "`md`.`descricao_corrente`", "`md`.`descricao_tensao`", _
                                                "`md`.`descricao_tipo_fase`", "`md`.`descricao_tipo_padrao_medicao`", "`md`.`descricao_disjuntor`", _
                                                "`md`.`situacao`", "`md`.`descricao_tipo_grandeza_medida`", _
                                                "`uc`.`id`", "CONVERT(CONCAT(LEFT(`uc`.`zlc`, 3), '.', MID(`uc`.`zlc`, 4, 2), '.', RIGHT(`uc`.`zlc`, 6)) USING utf8)", "`uc`.`nome`"}

    ''' <summary>
    ''' This catalogue's key is `id_permissao`, not `id`. The header Código sits over that column.
    ''' </summary>
    Private Shared p6_perfilUsuario_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}}
    Private Shared p7_perfilUsuario_colunasLista() As String = {"`id_permissao` AS `id_permissao`", "descricao"}
    Private Shared p8_perfilUsuario_colunasFiltro() As String = {"`id_permissao`", "descricao"}

    Private Shared p6_postoTrans_colunas(,) As String = {{"Código", "D"}, {"Nome", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_postoTrans_colunasLista() As String = {"`id` AS `id`", "descricao", "sigla", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_postoTrans_colunasFiltro() As String = {"`id`", "descricao", "sigla", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_potencia_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Potência Mínima", "D"}, _
                                            {"Potência Máxima", "D"}, {"Unidade", "C"}, {"Ativo", "C"}}
    Private Shared p7_potencia_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`potencia_minima`", "`potencia_maxima`", _
                                                "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_potencia_colunasFiltro() As String = {"`id`", "`descricao`", "`potencia_minima`", "`potencia_maxima`", _
                                                 "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_proprietario_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_proprietario_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_proprietario_colunasFiltro() As String = {"`id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' In this catalogue Ativo comes before Sigla. Keep p6, p7 and p8 in that same order.
    ''' </summary>
    Private Shared p6_situacao_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}, {"Sigla", "C"}}
    Private Shared p7_situacao_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`", "sigla"}
    Private Shared p8_situacao_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)", "sigla"}

    Private Shared p6_tensao_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Tensão Mínima", "D"}, _
                                          {"Tensão Máxima", "D"}, {"Unidade", "C"}, {"Ativo", "C"}}
    Private Shared p7_tensao_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`tensao_minima`", "`tensao_maxima`", _
                                              "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_tensao_colunasFiltro() As String = {"`id`", "`descricao`", "`tensao_minima`", "`tensao_maxima`", _
                                               "`unidade`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_tensaoIsolacaoRamal_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_tensaoIsolacaoRamal_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_tensaoIsolacaoRamal_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_tipoFase_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_tipoFase_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_tipoFase_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_tipoMedidor_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_tipoMedidor_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_tipoMedidor_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_tipoMedidorAlmox_colunas(,) As String = {{"Código", "D"}, {"Código Almox", "D"}, {"Descrição Almox", "E"}, {"Número", "E"}, _
                                                    {"Modelo", "E"}, {"Fase de Ligação", "C"}, {"Dígitos", "C"}, {"Ativo", "C"}}
    ''' <summary>
    ''' ativo is listed as the stored value, without the Sim/Não text used by the other catalogues,
    ''' and the filter matches that stored value.
    ''' </summary>
    Private Shared p7_tipoMedidorAlmox_colunasLista() As String = {"`id` AS `id`", "`id_almox` AS `id_almox`", "`descricao_almox`", "`numero`", _
                                                        "`modelo`", "`fase_ligacao`", "`numero_digitos`", "`ativo`"}
    Private Shared p8_tipoMedidorAlmox_colunasFiltro() As String = {"`id`", "`id_almox`", "`descricao_almox`", "`numero`", _
                                                         "`modelo`", "`fase_ligacao`", "`numero_digitos`", "`ativo`"}

    Private Shared p6_padraoMedicao_colunas(,) As String = {{"Código", "D"}, {"Descrição", "E"}, {"Ativo", "C"}}
    Private Shared p7_padraoMedicao_colunasLista() As String = {"`id` AS `id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_padraoMedicao_colunasFiltro() As String = {"`id`", "`descricao`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_unidadeTrans_colunas(,) As String = {{"Código", "D"}, {"Nome", "E"}, {"Sigla", "C"}, {"Ativo", "C"}}
    Private Shared p7_unidadeTrans_colunasLista() As String = {"`id` AS `id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    Private Shared p8_unidadeTrans_colunasFiltro() As String = {"`id`", "`descricao`", "`sigla`", "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    Private Shared p6_transformador_colunas(,) As String = {{"Código", "D"}, {"Código Almox", "D"}, {"Descrição Almox", "E"}}
    Private Shared p7_transformador_colunasLista() As String = {"`id` AS `id`", "`id_almox` AS `id_almox`", "`descricao_almox`"}
    Private Shared p8_transformador_colunasFiltro() As String = {"`id`", "`id_almox`", "`descricao_almox`"}

    Private Shared p6_usuario_colunas(,) As String = {{"Código", "D"}, {"Nome", "E"}}
    Private Shared p7_usuario_colunasLista() As String = {"`id` AS `id`", "`nome`"}
    Private Shared p8_usuario_colunasFiltro() As String = {"`id`", "`nome`"}
#End Region

#Region "Pesquisar Corrente"
    ''' <summary>
    ''' pMetodoOrigem is a method name held as text. Renaming that method in the calling form is
    ''' therefore not caught by the compiler, and the result has nowhere to go. The database name is
    ''' put in front of `corrente` without backticks, so it must already be usable as written. The
    ''' same holds wherever a helper below concatenates the name bare.
    ''' </summary>
    Public Shared Sub PesquisarCorrente(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        ' A new window is built on every call, so calling twice opens two independent searches,
        ' each with its own caller and target method.
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Corrente"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`corrente`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_corrente_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_corrente_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_corrente_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        ' Show with an owner is non-modal. This Sub returns at once, before the user picks
        ' anything. The window stays in front of pFormOrigem, minimises with it and closes when it
        ' closes. The chosen record arrives later through the method named in pMetodoOrigem, never
        ' as a value read here.
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Ramal"
    ''' <summary>
    ''' Unlike PesquisarCorrente, this wraps the database name in backticks. pStrBD_Medicao must
    ''' therefore be a bare name with no backticks of its own.
    ''' </summary>
    Public Shared Sub PesquisarRamal(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Ramal"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`" & pStrBD_Medicao & "`.`ramal`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_Ramal_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_Ramal_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_Ramal_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Disjuntor"
    ''' <summary>
    ''' Circuit breaker search over `disjuntor` in pStrBD_Medicao, with Código, Descrição and Ativo.
    ''' </summary>
    Public Shared Sub PesquisarDisjuntor(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Disjuntor"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`disjuntor`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_disjuntor_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_disjuntor_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_disjuntor_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Fabricante"
    ''' <summary>
    ''' Manufacturer search over `fabricante` in pStrBD_Medicao, with Código, Descrição and Ativo.
    ''' </summary>
    Public Shared Sub PesquisarFabricante(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Fabricantes"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`fabricante`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_fabricante_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_fabricante_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_fabricante_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Formação de Ramal"
    ''' <summary>
    ''' Searches `ramal_formacao` in pStrBD_Medicao. Sigla is offered both as a column and as a
    ''' filter.
    ''' </summary>
    Public Shared Sub PesquisarFormacaoRamal(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Formação de Ramal"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`ramal_formacao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_formacaoRamal_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_formacaoRamal_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_formacaoRamal_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Fornecedor"
    ''' <summary>
    ''' Supplier search. It reads `fornecedor` from the database given in pBancoAlmox, which is
    ''' wrapped in backticks, and lists suppliers by `id`.
    ''' </summary>
    Public Shared Sub PesquisarFornecedor(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pBancoAlmox As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Fornecedores"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`" & pBancoAlmox & "`.`fornecedor`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_fornec_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_fornec_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_fornec_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Grandeza de Medida"
    ''' <summary>
    ''' Searches `grandeza_medida` in pStrBD_Medicao, with Código, Descrição and Ativo.
    ''' </summary>
    Public Shared Sub PesquisarGrandezaMedida(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Grandeza de Medida"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`grandeza_medida`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_grandezaMedida_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_grandezaMedida_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_grandezaMedida_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Isolação de Ramal"
    ''' <summary>
    ''' Searches `ramal_isolacao` in pStrBD_Medicao. Sigla is offered both as a column and as a
    ''' filter.
    ''' </summary>
    Public Shared Sub PesquisarIsolacaoRamal(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Isolação de Ramal"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`ramal_isolacao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_isolacaoRamal_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_isolacaoRamal_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_isolacaoRamal_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Local de Instalação"
    ''' <summary>
    ''' Installation place search. It lists only Código and Nome, and Nome is read from `descricao`.
    ''' </summary>
    Public Shared Sub PesquisarLocalInstalacao(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Local de Instalação"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`local_instalacao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_local_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_local_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_local_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Material Almox"
    ''' <summary>
    ''' Material search. Here pBdAlmox is not wrapped in backticks, unlike the name in
    ''' PesquisarFornecedor, so pass it already quoted if it needs quoting. The list is ordered by
    ''' `id`.
    ''' </summary>
    Public Shared Sub PesquisarMaterialAlmox(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pBdAlmox As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Material do Almoxarifado"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pBdAlmox & ".`material`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_materialAlmox_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_materialAlmox_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_materialAlmox_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Material de Ramal"
    ''' <summary>
    ''' Searches `ramal_material` in pStrBD_Medicao. Sigla is offered both as a column and as a
    ''' filter.
    ''' </summary>
    Public Shared Sub PesquisarMaterialRamal(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Material de Ramal"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`ramal_material`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_materialRamal_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_materialRamal_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_materialRamal_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Medidor"
    ''' <summary>
    ''' Meter search. It lists each meter with the consumer unit linked to it through
    ''' `uc`.`id_medidor`, if there is one.
    ''' </summary>
    Public Shared Sub PesquisarMedidor(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        ' The table text is a join, not a single table. The LEFT JOIN keeps meters that no uc row
        ' points to, with NULL in the uc columns. A meter that several uc rows point to appears
        ' once per such row. `uc` has no database prefix, so it is read from the connection's
        ' current database, not from pstrBD_Medicao. The aliases `md` and `uc` set here are the
        ' ones the p7 and p8 medidor arrays depend on.
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Medidor"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`" & pstrBD_Medicao & "`.`medidor` AS `md` " & _
                           "LEFT JOIN `uc` ON (`md`.`id` = `uc`.`id_medidor`) "
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_medidor_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_medidor_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_medidor_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Perfil de Acesso do Usuário"
    ''' <summary>
    ''' Takes no database argument. The table is fixed to `nss`.`permissao_menu` and the list is
    ''' ordered by `id_permissao`.
    ''' </summary>
    Public Shared Sub PesquisarPerfilUsuario(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Perfil de Acesso"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`nss`.`permissao_menu`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id_permissao`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_perfilUsuario_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_perfilUsuario_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_perfilUsuario_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Posto Transformador"
    ''' <summary>
    ''' `tipo_posto` has no database prefix, so it is read from the connection's current database.
    ''' The list is ordered by `id`.
    ''' </summary>
    Public Shared Sub PesquisarPostoTransformador(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Posto Transformador"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`tipo_posto`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_postoTrans_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_postoTrans_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_postoTrans_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Potência"
    ''' <summary>
    ''' Power search. The minimum and maximum are right-aligned like the code, and both can be
    ''' filtered.
    ''' </summary>
    Public Shared Sub PesquisarPotencia(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Potência"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pstrBD_Medicao & ".`potencia`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_potencia_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_potencia_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_potencia_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Proprietário"
    ''' <summary>
    ''' Owner search over `proprietario` in pStrBD_Medicao, with Sigla and Ativo.
    ''' </summary>
    Public Shared Sub PesquisarProprietario(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Proprietários"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pstrBD_Medicao & ".`proprietario`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_proprietario_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_proprietario_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_proprietario_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Situação"
    ''' <summary>
    ''' Status search over `situacao` in pStrBD_Medicao.
    ''' </summary>
    Public Shared Sub PesquisarSituacao(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Situação"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pstrBD_Medicao & ".`situacao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_situacao_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_situacao_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_situacao_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tensão"
    ''' <summary>
    ''' Voltage search. The minimum and maximum are right-aligned like the code, and both can be
    ''' filtered.
    ''' </summary>
    Public Shared Sub PesquisarTensao(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tensão"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pstrBD_Medicao & ".`tensao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_tensao_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_tensao_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_tensao_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Unidade Consumidora"
    ''' <summary>
    ''' Consumer unit search. pstrBD_FatD names the database holding `uc`. This differs from the
    ''' join in PesquisarMedidor, which reads `uc` from the current database.
    ''' </summary>
    Public Shared Sub PesquisarUC(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pstrBD_FatD As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Unidade Consumidora"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pstrBD_FatD & ".`uc`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_uc_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_uc_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_uc_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tensão de Isolação de Ramal"
    ''' <summary>
    ''' `ramal_tensao_isolacao` has no database prefix, so it is read from the connection's current
    ''' database.
    ''' </summary>
    Public Shared Sub PesquisarTensaoIsolacaoRamal(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tensão de Isolação de Ramal"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`ramal_tensao_isolacao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_tensaoIsolacaoRamal_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_tensaoIsolacaoRamal_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_tensaoIsolacaoRamal_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tipo de Fase"
    ''' <summary>
    ''' `tipo_fase` is read from the medição database, where frmCadastroTipoFase keeps it.
    ''' </summary>
    Public Shared Sub PesquisarTipoFase(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tipo de Fase"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`tipo_fase`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_tipoFase_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_tipoFase_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_tipoFase_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tipo de Medidor"
    ''' <summary>
    ''' The database comes from Modulos.classPrincipal.strBD_Medicao as it stands at the moment of
    ''' the call, not from an argument.
    ''' </summary>
    Public Shared Sub PesquisarTipoMedidor(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tipos de Medidor"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`tipo_medidor`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_tipoMedidor_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_tipoMedidor_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_tipoMedidor_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tipo de Medidor (Almoxarifado)"
    ''' <summary>
    ''' Lists `tipo_medidor_almox` from pStrBD_Medicao. It has eight visible columns matched by
    ''' position with eight p7 expressions.
    ''' </summary>
    Public Shared Sub PesquisarTipoMedidorAlmox(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, ByVal pStrBD_Medicao As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tipo de Medidor (Almox)"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = pStrBD_Medicao & ".`tipo_medidor_almox`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_tipoMedidorAlmox_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_tipoMedidorAlmox_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_tipoMedidorAlmox_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tipo de Padrão de Medição"
    ''' <summary>
    ''' Same as PesquisarTipoMedidor: the database is read from Modulos.classPrincipal.strBD_Medicao
    ''' when this runs.
    ''' </summary>
    Public Shared Sub PesquisarTipoPadraoMedicao(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tipo de Padrão de Medição"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = ""
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_padraoMedicao_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_padraoMedicao_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_padraoMedicao_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Tipo de Unidade Transformadora"
    ''' <summary>
    ''' The database comes from Modulos.classPrincipal.strBD_Medicao. The table and the ordering
    ''' column are written without backticks.
    ''' </summary>
    Public Shared Sub PesquisarTipoUnidadeTransformadora(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Tipo de Unidade Transformadora"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".tipo_unidade"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "id"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_unidadeTrans_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_unidadeTrans_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_unidadeTrans_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Transformador"
    ''' <summary>
    ''' Transformer search in the database from Modulos.classPrincipal.strBD_Medicao, ordered by
    ''' `id`. Only the codes and the Almox description are listed.
    ''' </summary>
    Public Shared Sub PesquisarTransformador(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Transformador"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`transformador`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_transformador_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_transformador_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_transformador_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

#Region "Pesquisar Usuário"
    ''' <summary>
    ''' User search. The table is fixed to `nss`.`usuarios` and the list is ordered by `id`.
    ''' </summary>
    Public Shared Sub PesquisarUsuario(ByRef pFormOrigem As Windows.Forms.Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
        Dim objForm = New Apoio.UI.frmPesquisaSimples
        'Texto do titulo da tela de pesquisa
        objForm.p0TituloJanelaPesquisa = "Pesquisar Usuário"
        'Formulário que será carregado com o retorno da pesquisa
        objForm.p1FormOrigem = pFormOrigem
        'Função que disparou a pesquisa e que receberá o resultado
        objForm.p2MetodoOrigem = pMetodoOrigem
        'Tabela na qual será feita a pesquisa
        objForm.p3Tabela = "`nss`.`usuarios`"
        'Condição extra caso seja necessária
        objForm.p4CriterioOpcional = pCriterioOpcional
        'Ordem padrão da lista
        objForm.p5OrdemListagem = "`id`"
        'Nomes e opções das colunas  D-direita, E-esquerda ou C-centro
        objForm.p6Colunas = p6_usuario_colunas
        'Colunas a serem usadas na lista. As que não são exibidas devem vir primeiro
        objForm.p7ColunasLista = p7_usuario_colunasLista
        'Colunas que poderão ser selecionadas para filtragem
        objForm.p8ColunasFiltro = p8_usuario_colunasFiltro
        'Se a função deve apenas retornar um resultado ou se deve adicionar registros à lista
        objForm.p9RetornarResultado = True
        'termo do group by, quando necessário
        objForm.p10GroupBy = ""
        objForm.Show(pFormOrigem)
    End Sub

#End Region

End Class
