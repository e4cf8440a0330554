' Each job of frmAppBD, driven as a user drives the form, against the database that App.config names.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit builds a new instance for each test, so each test gets its own form, and Dispose releases
''' it afterwards.
''' </summary>
Public Class frmAppBDTests
    Implements IDisposable

    Private ReadOnly form As New frmAppBD

    ''' <summary>
    ''' Unlike the other tests, this one needs the database to be unreachable, and the trait lets a
    ''' runner pick it out; Load must report the error in one box, and every navigation button must
    ''' then raise no box.
    ''' </summary>
    <Fact, Trait("Servidor", "Nenhum")>
    Public Sub Load_SemServidor_MostraSemConexaoENavegaSemErro()
        Dim boxes = Open()
        Assert.Single(boxes)
        Assert.StartsWith("Sem conexão: Erro: ", boxes(0))
        Assert.False(Ctl("btnNovo").Enabled)
        For Each button In {"btnProximo", "btnUltimo", "btnAnterior", "btnPrimeiro", "btnAtualizar", "btnEliminar"}
            Assert.Empty(Click(button))
        Next
    End Sub

    <Fact>
    Public Sub Load_MostraOPrimeiroRegistroPorCodigo()
        ' Bruno is inserted before Ana, so Bruno gets the lower Codigo and shows first even though
        ' Ana sorts first by name.
        Rows("Bruno", "Ana")
        Assert.Empty(Open())
        Assert.Equal("Bruno", Shown("txtNome"))
        Assert.Equal(CStr(Sql("SELECT Codigo FROM Clientes WHERE Nome = @p0", "Bruno").Rows(0)(0)), Shown("txtCodigo"))
        ' Rows stores the date as "01/02/1980", and the box must show that same text back.
        Assert.Equal("01/02/1980", Shown("txtNascimento"))
        Assert.True(Ctl("btnAtualizar").Enabled AndAlso Ctl("btnEliminar").Enabled)
    End Sub

    <Fact>
    Public Sub Navegacao_PercorreOsRegistrosEParaNasPontas()
        Rows("Ana", "Bruno", "Carla")
        Open()
        Dim visited As New List(Of String)
        ' Traced from Ana: Proximo gives Bruno, Ultimo gives Carla, Proximo at the end stays on
        ' Carla, Anterior gives Bruno, Primeiro gives Ana, and Anterior at the start stays on Ana.
        For Each button In {"btnProximo", "btnUltimo", "btnProximo", "btnAnterior", "btnPrimeiro", "btnAnterior"}
            Click(button)
            visited.Add(Shown("txtNome"))
        Next
        Assert.Equal({"Bruno", "Carla", "Carla", "Bruno", "Ana", "Ana"}, visited)
    End Sub

    <Fact>
    Public Sub TabelaVazia_CamposEmBrancoEBotoesDesabilitados()
        Rows()
        Assert.Empty(Open())
        Assert.False(Ctl("btnAtualizar").Enabled OrElse Ctl("btnEliminar").Enabled)
        For Each button In {"btnProximo", "btnUltimo", "btnAnterior", "btnPrimeiro"}
            Assert.Empty(Click(button))
            ' The concatenation is empty only if both boxes are blank.
            Assert.Equal("", Shown("txtCodigo") & Shown("txtNome"))
        Next
    End Sub

    <Fact>
    Public Sub NovoIncluir_GravaORegistroComADataDigitada()
        Rows("Ana")
        Open()
        Click("btnNovo")
        Assert.Equal("", Shown("txtNome") & Shown("txtCidade"))
        Assert.Equal({"Incluir", "Cancela"}, {Shown("btnNovo"), Shown("btnEncerrar")})
        Assert.False(Ctl("btnAtualizar").Enabled OrElse Ctl("btnEliminar").Enabled)
        ' The values follow the box order in Type, and the date is typed month first, matching the
        ' literal #3/15/1990# checked below.
        Type("Carla", "Rua C", "Olinda", "PE", "03/15/1990", "carla@x.example", "nova")
        ' In this mode the button reads Incluir, so this second click saves the new record.
        Dim boxes = Click("btnNovo")
        Assert.Single(boxes)
        Assert.EndsWith(": Incluido com sucesso.", boxes(0))
        Assert.Equal({"Novo", "Encerra"}, {Shown("btnNovo"), Shown("btnEncerrar")})
        Dim row = Sql("SELECT * FROM Clientes WHERE Nome = @p0", "Carla").Rows(0)
        Assert.Equal({"Rua C", "Olinda", "PE", "carla@x.example", "nova"}, {row("Endereco"), row("Cidade"), row("Estado"), row("Email"), row("Comentarios")})
        Assert.Equal(#3/15/1990#, row("Nascimento"))
        ' The new record is the one shown, so Atualiza changes it and not the row shown before.
        Ctl("txtNome").Text = "Carla Lima"
        Click("btnAtualizar")
        Assert.Equal({"Ana", "Carla Lima"}, Names())
    End Sub

    <Fact>
    Public Sub NovoCancela_VoltaSemGravar()
        Rows("Ana", "Bruno")
        Open()
        Click("btnProximo")
        Click("btnNovo")
        ' While a record is being added, btnEncerrar reads Cancela; the line after checks that
        ' cancelling shows Ana, the first record, not Bruno, who was shown before Novo.
        Assert.Empty(Click("btnEncerrar"))
        Assert.Equal({"Novo", "Encerra", "Ana"}, {Shown("btnNovo"), Shown("btnEncerrar"), Shown("txtNome")})
        Assert.True(Ctl("btnAtualizar").Enabled AndAlso Ctl("btnEliminar").Enabled)
        Assert.Equal(2, Sql("SELECT * FROM Clientes").Rows.Count)
    End Sub

    <Fact>
    Public Sub Atualiza_AlteraSoORegistroExibido()
        Rows("Ana", "Bruno")
        Open()
        Click("btnProximo")
        Ctl("txtNome").Text = "Bruno Lima"
        Ctl("txtNascimento").Text = "03/15/1990"
        Dim boxes = Click("btnAtualizar")
        Assert.Single(boxes)
        Assert.EndsWith(": Registro alterado com sucesso.", boxes(0))
        Assert.Equal({"Ana", "Bruno Lima"}, Names())
        Assert.Equal(#3/15/1990#, Sql("SELECT Nascimento FROM Clientes WHERE Nome = @p0", "Bruno Lima").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Atualiza_DataVazia_GravaSemDataEExibeEmBranco()
        Rows("Ana")
        Open()
        Ctl("txtNascimento").Text = ""
        Dim boxes = Click("btnAtualizar")
        Assert.Single(boxes)
        Assert.EndsWith(": Registro alterado com sucesso.", boxes(0))
        Assert.Equal(DBNull.Value, Sql("SELECT Nascimento FROM Clientes").Rows(0)(0))
        ' Moving to the first record reloads the boxes, which checks that a null date comes back
        ' blank.
        Click("btnPrimeiro")
        Assert.Equal({"Ana", ""}, {Shown("txtNome"), Shown("txtNascimento")})
    End Sub

    <Fact>
    Public Sub Elimina_ExcluiORegistroExibido()
        Rows("Ana", "Bruno", "Carla")
        Open()
        Click("btnProximo")
        Dim boxes = Click("btnEliminar")
        Assert.Single(boxes)
        Assert.EndsWith(": Registro Excluído com sucesso.", boxes(0))
        Assert.Equal({"Ana", "Carla"}, Names())
        ' The boxes then show Ana, the row that Atualiza writes, and not the deleted Bruno.
        Assert.Equal("Ana", Shown("txtNome"))
        ' This writes Ana's unchanged values back, so the table must stay the same.
        Click("btnAtualizar")
        Assert.Equal({"Ana", "Carla"}, Names())
    End Sub

    <Fact>
    Public Sub Encerra_PerguntaEFechaSoNoSim()
        Rows("Ana")
        Open()
        ' Answering No must keep the form open, and the box's caption and text are checked
        ' exactly.
        Assert.Equal({"Encerrar: Deseja encerrar a aplicação"}, Click("btnEncerrar", DialogResult.No))
        Assert.True(form.Visible)
        Click("btnEncerrar", DialogResult.Yes)
        Assert.True(form.IsDisposed)
    End Sub

    ' Each test starts from the rows it puts in Clientes itself.
    Private Sub Rows(ParamArray nomes As String())
        ' Clears every row, so Codigo order then follows insert order.
        Sql("DELETE FROM Clientes")
        For Each nome In nomes
            Sql("INSERT INTO Clientes (Nome,Endereco,Cidade,Estado,Nascimento,Email,Comentarios) VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6)",
                nome, "Rua", "Recife", "PE", "01/02/1980", "email", "")
        Next
    End Sub

    Private Function Names() As String()
        Return Sql("SELECT Nome FROM Clientes ORDER BY Codigo").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray()
    End Function

    Private Function Sql(text As String, ParamArray values As Object()) As DataTable
        Using connection As New SqlConnection(ConfigurationManager.ConnectionStrings("Cadastro").ConnectionString), adapter As New SqlDataAdapter(text, connection)
            For i = 0 To values.Length - 1
                adapter.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            adapter.Fill(table)
            Return table
        End Using
    End Function

    Private Function Ctl(name As String) As Control
        ' Searches nested containers too; a wrong name throws, since the result is indexed at 0.
        Return form.Controls.Find(name, True)(0)
    End Function

    Private Function Shown(name As String) As String
        Return Ctl(name).Text
    End Function

    Private Sub Type(ParamArray values As String())
        ' Zip stops at the shorter list, so fewer values leave the remaining boxes untouched.
        For Each pair In {"txtNome", "txtEndereco", "txtCidade", "txtEstado", "txtNascimento", "txtEmail", "txtComentarios"}.Zip(values, Function(n, v) (n, v))
            Ctl(pair.n).Text = pair.v
        Next
    End Sub

    Private Function Open() As List(Of String)
        ' Show raises Load before it returns, so boxes opened during Load are caught.
        Return Answering(DialogResult.OK, AddressOf form.Show)
    End Function

    Private Function Click(name As String, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        ' PerformClick raises Click only when the button can be selected, so clicking a disabled
        ' button yields no boxes.
        Return Answering(answer, AddressOf CType(Ctl(name), Button).PerformClick)
    End Function

    ' Runs action, answering each modal box it opens; gives "caption: text" of each box.
    Private Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim boxes As New List(Of String)
        ' Tick runs on the UI thread through the message loop that a modal box pumps, so it fires
        ' while action is blocked waiting on that box.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms
                                           ' The main form is shown without being modal, so it is
                                           ' skipped; at most one box is answered per tick.
                                           If box.Modal Then
                                               boxes.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                               ' Setting DialogResult closes the box and hands
                                               ' answer back to the code that opened it.
                                               box.DialogResult = answer
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            ' The timer has to be started before action, since action does not return until its
            ' boxes are answered.
            timer.Start()
            action()
        End Using
        Return boxes
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

End Class
