''' <summary>
''' The main window: a menu that opens each register with this window as its owner.
''' </summary>
Public Class frmPrincipal
    Inherits Form

    ''' <summary>
    ''' Public so other code can reach the strip; ReadOnly fixes only the reference, so items can
    ''' still be added to or removed from it.
    ''' </summary>
    Public ReadOnly mnuPrincipal As New MenuStrip

    Public Sub New()
        Text = classPrincipal.strTituloMensagem
        Size = New Size(800, 500)
        IsMdiContainer = False
        ' Setting MainMenuStrip alone does not display the strip; it shows only because the next
        ' line adds it to Controls.
        MainMenuStrip = mnuPrincipal
        Controls.Add(mnuPrincipal)

        ' The path is read once here and captured by every factory below, so a later change to
        ' classPrincipal.strBD_Medicao does not reach forms opened from these items.
        Dim bd As String = classPrincipal.strBD_Medicao
        ' Menus appear left to right in the order AdicionarMenu is called, and items appear top to
        ' bottom in the order AdicionarItem adds them.
        Dim cadastros = AdicionarMenu("&Cadastros")
        AdicionarItem(cadastros, "Corrente", Function() New frmCadastroCorrente(bd))
        AdicionarItem(cadastros, "Disjuntor", Function() New frmCadastroDisjuntor(bd))
        AdicionarItem(cadastros, "Fabricante", Function() New frmCadastroFabricante(bd))
        AdicionarItem(cadastros, "Formação de Ramal", Function() New frmCadastroFormacao(bd))
        AdicionarItem(cadastros, "Grandeza de Medida", Function() New frmCadastroGrandezaMedida(bd))
        AdicionarItem(cadastros, "Isolação de Ramal", Function() New frmCadastroIsolacao(bd))
        AdicionarItem(cadastros, "Local de Instalação", Function() New frmCadastroLocalInstalacao(bd))
        AdicionarItem(cadastros, "Material de Ramal", Function() New frmCadastroMaterial(bd))
        AdicionarItem(cadastros, "Medidor", Function() New frmCadastroMedidor(bd))
        AdicionarItem(cadastros, "Potência", Function() New frmCadastroPotencia(bd))
        AdicionarItem(cadastros, "Proprietário", Function() New frmCadastroProprietario(bd))
        ' This factory also receives the main window itself, besides the path strings.
        AdicionarItem(cadastros, "Ramal", Function() New frmCadastroRamal(bd, classPrincipal.strBD_Almox, strBD_Vida, strBD_Fatd, Me))
        AdicionarItem(cadastros, "Tensão", Function() New frmCadastroTensao(bd))
        AdicionarItem(cadastros, "Tensão de Isolação", Function() New frmCadastroTensaoIsolacao())
        AdicionarItem(cadastros, "Tipo de Fase", Function() New frmCadastroTipoFase())
        AdicionarItem(cadastros, "Tipo de Medidor", Function() New frmCadastroTipoMedidor())
        AdicionarItem(cadastros, "Tipo de Padrão de Medição", Function() New frmCadastroTipoPadraoMedicao())
        AdicionarItem(cadastros, "Tipo de Posto de Transformação", Function() New frmCadastroTipoPostoTransf())
        AdicionarItem(cadastros, "Transformador", Function() New frmCadastroTransformador(0))
        AdicionarItem(cadastros, "Usuários", Function() New frmCadastroUsuarios())
        Dim ferramentas = AdicionarMenu("&Ferramentas")
        AdicionarItem(ferramentas, "Relacionamento de Registros", Function() New frmRelacionamentoRegistros())
        Dim relatorios = AdicionarMenu("&Relatórios")
        AdicionarItem(relatorios, "Saldo de Medidores", Function() New frmRelSaldoMedidor())
    End Sub

    ''' <summary>
    ''' Returns the new top-level menu so AdicionarItem can attach entries to it.
    ''' </summary>
    Private Function AdicionarMenu(ByVal pTexto As String) As ToolStripMenuItem
        Dim menu As New ToolStripMenuItem(pTexto)
        mnuPrincipal.Items.Add(menu)
        Return menu
    End Function

    Private Sub AdicionarItem(ByVal pMenu As ToolStripMenuItem, ByVal pTexto As String, ByVal pCriar As Func(Of Form))
        ' The factory runs on every click, so each click opens a new modeless instance owned by
        ' this window, and clicking twice gives two windows. Nothing is passed as the item image.
        pMenu.DropDownItems.Add(pTexto, Nothing, Sub() pCriar().Show(Me))
    End Sub

End Class
