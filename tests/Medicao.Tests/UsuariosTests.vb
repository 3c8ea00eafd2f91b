''' <summary>
''' Drives the program's Usuários window through Tela, each test inside Executar so that it runs on
''' the one windows thread with the main window already shown. Gravar fills the form and presses
''' Salvar while Responder records any message boxes. Escolher loads a saved user back through the
''' search window. Campo and Valor then read nss.usuarios and the related tables to check what the
''' window wrote. Every name and login carries the shared sufixo, with a different prefix per test.
''' </summary>
Public Class UsuariosTests

    ''' <summary>
    ''' Read once when the class is first used, for example 143205123 at 14:32:05.123, so logins
    ''' from an earlier run of the suite get a different ending.
    ''' </summary>
    Private Shared ReadOnly sufixo As String = Now.ToString("HHmmssfff")

    ''' <summary>
    ''' Novo, then types a user in (profile 02, only pEmpresa ticked) and presses Salvar; returns
    ''' the texts of the boxes shown.
    ''' </summary>
    Private Shared Function Gravar(ByVal f As Form, ByVal pNome As String, ByVal pLogin As String, ByVal pSenha As String, ByVal pConfirmacao As String, Optional ByVal pEmpresa As String = "") As List(Of String)
        ' Pressed first so that each call begins a new user instead of editing the one just saved
        ' or picked.
        Botao(f, "btNovo").PerformClick()
        Ctl(Of TextBox)(f, "txtNomeCompleto").Text = pNome
        Ctl(Of TextBox)(f, "txtLogin").Text = pLogin
        Ctl(Of TextBox)(f, "txtSenha").Text = pSenha
        Ctl(Of TextBox)(f, "txtConfirmacaoSenha").Text = pConfirmacao
        Dim cb = Ctl(Of ComboBox)(f, "cbPerfilMenu")
        ' FindString matches the first item starting with "02", which is read back as "02.
        ' Operador". With no match it returns -1, which leaves no profile selected.
        cb.SelectedIndex = cb.FindString("02")
        For Each item As ListViewItem In Ctl(Of ListView)(f, "lvEmpresas").Items
            ' Ticks only the item whose text equals pEmpresa and unticks the rest, so the default
            ' "" leaves every company unticked.
            item.Checked = item.Text = pEmpresa
        Next
        ' No answers are given, so every box gets OK; an empty list means the save showed nothing.
        Return Responder(Sub() Botao(f, "btSalvar").PerformClick())
    End Function

    ''' <summary>
    ''' Picks the user through the search window, filtered by its name.
    ''' </summary>
    Private Shared Sub Escolher(ByVal f As Form, ByVal pNome As String)
        Botao(f, "btPesquisar").PerformClick()
        ' Single fails the test unless exactly one search window is open.
        Dim p = Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single()
        p.txtFiltro.Text = pNome
        p.Listar()
        ' Single also requires the filter to leave exactly one row; cell 1 of that row is made
        ' current before Selecionar.
        p.dgvLista.CurrentCell = p.dgvLista.Rows.Cast(Of DataGridViewRow).Single().Cells(1)
        p.Selecionar()
    End Sub

    ''' <summary>
    ''' Returns Nothing when no user has the login, which the refusal and deletion tests assert as
    ''' Null.
    ''' </summary>
    Private Shared Function Campo(ByVal pCampo As String, ByVal pLogin As String) As Object
        Return Valor("SELECT " & pCampo & " FROM nss.usuarios WHERE `login` = '" & pLogin & "'")
    End Function

    <Fact>
    Public Sub Abre_com_as_empresas_e_os_perfis()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     Assert.Contains("EXEMPLO", Ctl(Of ListView)(f, "lvEmpresas").Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                     Assert.Contains("01. Administrador", Ctl(Of ComboBox)(f, "cbPerfilMenu").Items.Cast(Of String))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Two users typed in: each saved with its password through Crypt, its profile, its companies
    ''' for this system and a tracking row by the logged-in user.
    ''' </summary>
    <Fact>
    Public Sub Grava_dois_usuarios()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     Assert.Empty(Gravar(f, "Ana Souza " & sufixo, "ana" & sufixo, "s3nh@", "s3nh@", "EXEMPLO"))
                     Assert.Empty(Gravar(f, "Bruno Lima " & sufixo, "bruno" & sufixo, "abc123", "abc123"))
                     ' A successful save leaves the login box empty again.
                     Assert.Equal("", Ctl(Of TextBox)(f, "txtLogin").Text)
                     Assert.Equal(classPrincipal.Crypt("s3nh@"), Campo("senha", "ana" & sufixo))
                     ' The stored password is Crypt of the typed one, never the plain text.
                     Assert.NotEqual("s3nh@", Campo("senha", "ana" & sufixo))
                     ' The "02" profile picked in Gravar is stored as the number 2.
                     Assert.Equal(2, Campo("perfil_menu", "bruno" & sufixo))
                     ' The id from Campo is appended after the final "=". The join to sistemas on
                     ' prefix 'med_' keeps only rows of this system.
                     Dim sql = "SELECT `id_permissao` FROM nss.usuarios_empresas e JOIN nss.sistemas s ON s.id = e.id_sistema AND s.prefixo_tabelas = 'med_' WHERE `empresa` = 'EXEMPLO' AND `id_usuario` = "
                     Assert.Equal(True, Valor(sql & Campo("id", "ana" & sufixo)))
                     ' The second user had no company ticked, yet a row with permission False is
                     ' still expected.
                     Assert.Equal(False, Valor(sql & Campo("id", "bruno" & sufixo)))
                     ' The row must be by user 1, name the new login and be under a minute old.
                     Assert.Equal(1L, Valor("SELECT COUNT(*) FROM nss.rastreamento WHERE `id_usuario` = 1 AND `descricao` = 'Criou o usuário `bruno" & sufixo & "`.' AND `data_hora` > NOW() - INTERVAL 1 MINUTE"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Login_repetido_e_recusado()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     Assert.Empty(Gravar(f, "Carla " & sufixo, "carla" & sufixo, "x1", "x1"))
                     ' A second user with the same login gets the duplicate-login box instead of a
                     ' save, and the count below stays at 1.
                     Assert.Equal({"O login digitado já existe." & vbCrLf & vbCrLf & "Por favor, selecione um login diferente."}, Gravar(f, "Outra " & sufixo, "carla" & sufixo, "y2", "y2"))
                     Assert.Equal(1L, Valor("SELECT COUNT(*) FROM nss.usuarios WHERE `login` = 'carla" & sufixo & "'"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Senha_diferente_da_confirmacao_e_recusada()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     ' "abc" and "abd" differ only in the last letter, and that is enough for one
                     ' box, a cleared password and no row.
                     Assert.Equal({"A senha digitada é diferente da confirmação de senha." & vbCrLf & vbCrLf & "Por favor, tente novamente."}, Gravar(f, "Davi " & sufixo, "davi" & sufixo, "abc", "abd"))
                     Assert.Equal("", Ctl(Of TextBox)(f, "txtSenha").Text)
                     Assert.Null(Campo("id", "davi" & sufixo))
                 End Sub)
    End Sub

    ''' <summary>
    ''' Picked through the search, the user shows its password and companies again; changed and
    ''' saved, the same row is updated.
    ''' </summary>
    <Fact>
    Public Sub Pesquisa_escolhe_e_altera()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     ' The boxes are not checked here; the readback is.
                     Gravar(f, "Elisa " & sufixo, "elisa" & sufixo, "p4ss", "p4ss", "EXEMPLO")
                     Escolher(f, "Elisa " & sufixo)
                     Assert.Equal("p4ss", Ctl(Of TextBox)(f, "txtSenha").Text)
                     Assert.Equal("p4ss", Ctl(Of TextBox)(f, "txtConfirmacaoSenha").Text)
                     ' The disabled login means Salvar updates the picked row, which the count of
                     ' 1 confirms.
                     Assert.False(Ctl(Of TextBox)(f, "txtLogin").Enabled)
                     Assert.Equal("02. Operador", Ctl(Of ComboBox)(f, "cbPerfilMenu").Text)
                     Assert.True(Ctl(Of ListView)(f, "lvEmpresas").Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "EXEMPLO").Checked)
                     Ctl(Of TextBox)(f, "txtNomeCompleto").Text = "Elisa Nova " & sufixo
                     Ctl(Of TextBox)(f, "txtSenha").Text = "n0va"
                     Ctl(Of TextBox)(f, "txtConfirmacaoSenha").Text = "n0va"
                     Assert.Empty(Responder(Sub() Botao(f, "btSalvar").PerformClick()))
                     Assert.Equal(1L, Valor("SELECT COUNT(*) FROM nss.usuarios WHERE `login` = 'elisa" & sufixo & "'"))
                     Assert.Equal("Elisa Nova " & sufixo, Campo("nome", "elisa" & sufixo))
                     Assert.Equal(classPrincipal.Crypt("n0va"), Campo("senha", "elisa" & sufixo))
                     ' Profile 02 leaves the user as no administrator.
                     Assert.False(CBool(Campo("administrador", "elisa" & sufixo)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Exclui_o_usuario_escolhido()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     Gravar(f, "Fabio " & sufixo, "fabio" & sufixo, "f1", "f1")
                     Escolher(f, "Fabio " & sufixo)
                     ' Yes answers the confirmation box; any box after it gets OK.
                     Responder(Sub() Botao(f, "btExcluir").PerformClick(), DialogResult.Yes)
                     Assert.Null(Campo("id", "fabio" & sufixo))
                     Assert.Equal("", Ctl(Of TextBox)(f, "txtNomeCompleto").Text)
                 End Sub)
    End Sub

    ''' <summary>
    ''' Ctrl+S saves (here: asks for the name), Ctrl+N clears, Ctrl+L searches, Esc closes.
    ''' </summary>
    <Fact>
    Public Sub Teclas_de_atalho()
        Executar(Sub()
                     Dim f = Abrir(Of Form)("Cadastros", "Usuários")
                     ' Invokes the form's own OnKeyUp, unlike Tela.Tecla, which invokes OnKeyDown
                     ' on a control.
                     Dim tecla = Sub(k As Keys) GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
                     ' On an empty form, Ctrl+S stops at the first check, the missing name.
                     Assert.Equal({"Por favor, digite o nome do usuário!"}, Responder(Sub() tecla(Keys.Control Or Keys.S)))
                     Ctl(Of TextBox)(f, "txtLogin").Text = "x"
                     tecla(Keys.Control Or Keys.N)
                     Assert.Equal("", Ctl(Of TextBox)(f, "txtLogin").Text)
                     tecla(Keys.Control Or Keys.L)
                     ' Executar disposes this search window afterwards, with every form but the
                     ' main one.
                     Assert.Single(Application.OpenForms.OfType(Of Apoio.UI.frmPesquisaSimples))
                     tecla(Keys.Escape)
                     ' Escape disposes the window rather than just hiding it.
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

End Class
