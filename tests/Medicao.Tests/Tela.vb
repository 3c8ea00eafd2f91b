''' <summary>
''' Runs the program's windows for the tests: one thread holds them all, the program starts once
''' as Sub Main starts it, and message boxes are answered as a user would.
''' </summary>
Public Module Tela

    Private ReadOnly fila As New BlockingCollection(Of Action)
    Private principal As frmPrincipal

    Sub New()
        Dim t As New Thread(Sub()
                                For Each acao In fila.GetConsumingEnumerable()
                                    acao()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
    End Sub

    ''' <summary>
    ''' Runs pAcao on the windows' thread, with the program started and its main window shown.
    ''' </summary>
    Public Sub Executar(ByVal pAcao As Action)
        Dim erro As Exception = Nothing
        Using pronto As New ManualResetEventSlim
            fila.Add(Sub()
                         Try
                             If principal Is Nothing Then
                                 Assert.True(Medicao.UI.Principal.Iniciar())
                                 principal = New frmPrincipal
                                 principal.Show()
                             End If
                             pAcao()
                         Catch ex As Exception
                             erro = ex
                         Finally
                             For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot principal).ToList()
                                 f.Dispose()
                             Next
                             pronto.Set()
                         End Try
                     End Sub)
            pronto.Wait()
        End Using
        If erro IsNot Nothing Then Throw New Exception(erro.Message, erro)
    End Sub

    ''' <summary>
    ''' Opens a menu item of the main window and returns the window it showed.
    ''' </summary>
    Public Function Abrir(Of T As Form)(ByVal pMenu As String, ByVal pItem As String) As T
        Dim menu = principal.mnuPrincipal.Items.Cast(Of ToolStripMenuItem).First(Function(m) m.Text.Replace("&", "") = pMenu)
        menu.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Text = pItem).PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    ''' <summary>
    ''' Runs pAcao, answering each message box it shows with the next of pRespostas (OK when they
    ''' run out); returns the texts of the boxes.
    ''' </summary>
    Public Function Responder(ByVal pAcao As Action, ByVal ParamArray pRespostas() As DialogResult) As List(Of String)
        Dim textos As New List(Of String)
        Dim tipo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        Using relogio As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler relogio.Tick, Sub()
                                         Dim caixa = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType() Is tipo AndAlso f.Visible)
                                         If caixa Is Nothing Then Exit Sub
                                         Dim resposta = If(textos.Count < pRespostas.Length, pRespostas(textos.Count), DialogResult.OK)
                                         textos.Add(CStr(tipo.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caixa)))
                                         Dim botoes = CType(tipo.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caixa), Button())
                                         ' Mono sets no DialogResult on some of its buttons: they are told by their text.
                                         botoes.First(Function(b) b IsNot Nothing AndAlso (b.Text.Replace("&", "") = resposta.ToString() Or b Is botoes.Last(Function(x) x IsNot Nothing))).PerformClick()
                                     End Sub
            relogio.Start()
            pAcao()
        End Using
        Return textos
    End Function

    ''' <summary>
    ''' A control of the window by its name, wherever it stands.
    ''' </summary>
    Public Function Ctl(Of T As Control)(ByVal pForm As Form, ByVal pNome As String) As T
        Return CType(pForm.Controls.Find(pNome, True).Single(), T)
    End Function

    ''' <summary>
    ''' A tool strip button of the window by its name.
    ''' </summary>
    Public Function Botao(ByVal pForm As Form, ByVal pNome As String) As ToolStripItem
        Return pForm.Controls.OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = pNome)
    End Function

    ''' <summary>
    ''' Presses a key in a control, as the control's own KeyDown and KeyPress handlers see it.
    ''' </summary>
    Public Sub Tecla(ByVal pControle As Control, ByVal pTecla As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pControle, {New KeyEventArgs(pTecla)})
    End Sub

    ''' <summary>
    ''' The first value of a query.
    ''' </summary>
    Public Function Valor(ByVal pSQL As String) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(classMySQL.Consultar(pSQL, rs, False, False))
        Return If(rs.RecordCount = 0, Nothing, rs.Fields(0).Value)
    End Function

End Module
