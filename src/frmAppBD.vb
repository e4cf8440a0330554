Option Explicit On
Imports System.Data.SqlClient

Public Class frmAppBD

    '1-Declara vars para uso
    Dim dt As New DataTable
    Dim da As SqlDataAdapter
    Dim connBD As SqlConnection
    Dim ds As DataSet
    ''' <summary>
    ''' Index into dt.Rows of the record on screen, or -1 when the table loaded empty.
    ''' </summary>
    Dim registro As Integer ' auxiliar
    Dim strcon As String

    Private Sub frmAppBD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '2-String de conexão

        ' Lida da string de conexão "Cadastro" do App.config: ajuste o servidor e o login nela
        strcon = ConfigurationManager.ConnectionStrings("Cadastro").ConnectionString
        '3-Declara on select 
        Dim strsel As String = "Select * from Clientes order by codigo"

        Try
            ' Limpa o dataset para não repetir registros 
            ds = New DataSet

            ' Cria adapter 
            da = New SqlDataAdapter(strsel, strcon)

            ' Preenchendo o DataSet e criando um DataTable chamado "Clientes
            da.Fill(ds, "Clientes")

            ' Pega a Tabela Cliente do DataSet 
            dt = ds.Tables("Clientes")

            ' Verifica se a tabela em questão possui linhas nela, caso sim exibe o primeiro registro
            ' senao mostra apenas registro em branco para ser adicionado caso tenha permissao

            If dt.Rows.Count > 0 Then
                ' Indice da tabela inicia com 0
                registro = 0
                ' Exibe primeiro registro 
                btnPrimeiro_Click(Nothing, Nothing)
            Else
                ' Mostra registro em branco para poder ser inserido um registro
                registro = -1
                ' With registro at -1, the guards in btnAtualizar_Click and btnEliminar_Click also
                ' exit.
                btnAtualizar.Enabled = False
                btnEliminar.Enabled = False

            End If


        Catch ex As Exception
            ' If loading fails, dt stays an empty table, so the navigation buttons show nothing. Novo
            ' is disabled, because a new row needs the table's columns.
            btnNovo.Enabled = False
            MessageBox.Show("Erro: " & ex.Message, "Sem conexão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        Dim ctrl As Control

        ' The caption doubles as the mode flag: "Novo" clears the boxes for entry and "Incluir"
        ' saves them. Renaming the button text in the designer breaks this switch, and the same
        ' holds for "Encerra"/"Cancela" on btnEncerrar.
        If btnNovo.Text = "Novo" Then
            ' Limpa os TextBoxes
            For Each ctrl In grpClientes.Controls
                ' Only TextBoxes placed directly in grpClientes are cleared. The buttons sit in
                ' the nested grpBotoes, so they keep their captions.
                If TypeOf ctrl Is TextBox Then
                    ctrl.Text = ""
                    ' Nao desabilita o codigo para que seja exibido o valor correto
                    ' pois este sera gerado automaticamente
                End If
            Next

            ' Disabled while a new record is typed, so the cleared boxes are not written over the
            ' row at registro.
            btnAtualizar.Enabled = False
            btnEliminar.Enabled = False
            btnEncerrar.Text = "Cancela"
            btnNovo.Text = "Incluir"

            ' Seta foco para o nome
            txtNome.Focus()

        ElseIf btnNovo.Text = "Incluir" Then


            ' Cria linha em branco do tipo DataRow com a estrutura igual
            ' a tabela dt(clientes) 
            Dim dr As DataRow = dt.NewRow
            ' The new DataRow only receives the typed values; it is never added to dt.Rows.
            incluirRegistro(dr)
            ' Muda na interface
            btnNovo.Text = "Novo"
            btnEncerrar.Text = "Encerra"
            ' Re-enabled even when the insert fails, because incluirRegistro handles its own
            ' errors.
            btnAtualizar.Enabled = True
            btnEliminar.Enabled = True
            ' Shows the last row, which is the new one when the insert succeeded, so that registro
            ' and the boxes agree again.
            btnUltimo_Click(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' For an empty table this gives -1, and exibirDados then shows nothing.
    ''' </summary>
    Private Sub btnUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUltimo.Click

        ' Obtem o numero de linhas no dataset menos um pois começa em 0
        registro = dt.Rows.Count - 1
        ' Exibe o registro 
        exibirDados(registro)

    End Sub

    ''' <summary>
    ''' On the last row the index stays put. For example, with 5 rows, 4 becomes 5 and is clamped
    ''' back to 4.
    ''' </summary>
    Private Sub btnProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProximo.Click

        ' Obtem o numero total de linhas no dataset menos um pois começa em zero
        Dim tot As Integer = dt.Rows.Count - 1
        ' Adiciona um no registro
        registro = registro + 1

        ' Se chegou ao fim ou acima 
        If registro > tot Then
            ' Volta para o ultimo 
            registro = tot
        End If

        ' Exibir o registro 
        exibirDados(registro)

    End Sub

    Private Sub btnPrimeiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimeiro.Click

        ' Seta para 0 o primeiro registro 
        registro = 0

        ' Exibir o registro
        exibirDados(registro)


    End Sub

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click

        ' Subtrai um do registro atual 
        registro = registro - 1

        ' Se menor ou menor que 0 , seta o primeiro  
        If registro < 0 Then
            registro = 0
        End If

        ' Exibir o registro
        exibirDados(registro)

    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click

        ' Verifica antes se tem algum reegistro para excluir , caso contrario sai 
        ' registro >=0 significa que ja existe algum dado para ser deletado 
        If registro >= 0 AndAlso registro <= dt.Rows.Count - 1 Then

        Else
            Exit Sub
        End If

        ' txtCodigo holds the key of the displayed row. The implicit conversion to Integer throws
        ' if the box is blank or not numeric.
        Dim codigo As Integer = txtCodigo.Text
        eliminarRegistro(codigo)

    End Sub

    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click

        ' Verifica antes se tem algum  registro para atualizar, caso contrario sai 
        ' registro >=0 significa que ja existe algum dado para ser atualizado 
        If registro >= 0 AndAlso registro <= dt.Rows.Count - 1 Then

        Else
            Exit Sub
        End If

        ' The bounds check above guarantees this index exists.
        Dim dr As DataRow = dt.Rows(registro)
        atualizarRegistro(dr)

    End Sub


    Private Sub btnEncerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncerrar.Click
        If btnEncerrar.Text = "Encerra" Then
            Dim resp As DialogResult
            resp = MessageBox.Show("Deseja encerrar a aplicação", "Encerrar", MessageBoxButtons.YesNo)

            If resp = Windows.Forms.DialogResult.Yes Then
                If ds.HasChanges Then
                    ' AcceptChanges only marks the rows unchanged in memory; nothing is written to
                    ' the server here.
                    ds.AcceptChanges()
                End If
                Me.Close()
            End If

        ElseIf btnEncerrar.Text = "Cancela" Then

            btnEncerrar.Text = "Encerra"
            btnAtualizar.Enabled = True
            btnEliminar.Enabled = True
            btnNovo.Text = "Novo"
            ' Vai para registro anterior 
            btnAnterior_Click(Nothing, Nothing)

        End If

    End Sub


    ' Rotina para inserir novos registros 
    Private Sub incluirRegistro(ByVal dr As DataRow)
        atribuirDados(dr)

        ' string para Comando Insert
        Dim strInsertComm As String = "INSERT INTO Clientes (Nome,Endereco,Cidade,Estado,Nascimento,Email,Comentarios)VALUES (@Nome,@Endereco,@Cidade,@Estado,@Nascimento,@Email,@Comentarios)"
        connBD = New SqlConnection(strcon)

        ' Declara um insert command com base em sql text
        Dim comm As New SqlCommand(strInsertComm, connBD)
        ' The INSERT reads the text boxes directly, except @Nascimento, which takes the date that
        ' atribuirDados put in the DataRow (DBNull when the box is empty or holds no date).
        comm.Parameters.AddWithValue("@Nome", txtNome.Text)
        comm.Parameters.AddWithValue("@Endereco", txtEndereco.Text)
        comm.Parameters.AddWithValue("@Cidade", txtCidade.Text)
        comm.Parameters.AddWithValue("@Estado", txtEstado.Text)
        comm.Parameters.AddWithValue("@Nascimento", dr.Item("Nascimento"))
        comm.Parameters.AddWithValue("@Email", txtEmail.Text)
        comm.Parameters.AddWithValue("@Comentarios", txtComentarios.Text)
        da.InsertCommand = comm

        Try
            connBD.Open()
            ' ExecuteNonQuery returns the number of rows affected. The DataSet is reset and
            ' refilled only when this is above zero; otherwise dt and registro keep their old
            ' state.
            Dim naf As Integer = comm.ExecuteNonQuery()
            ' Se >0 incluido com sucesso 
            If naf > 0 Then
                ' Exibi msg
                MsgBox("Incluido com sucesso.")
                ' Atualiza registro no servidor 
                da.Update(ds, "Clientes")
                ' Limpar o dataset 
                ds.Tables("Clientes").Reset()
                'Preenche de novo
                da.Fill(ds, "Clientes")
                ' Pega novamente
                dt = ds.Tables("Clientes")
            End If

        Catch ex As Exception
            MessageBox.Show("Erro : " & vbCrLf & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs whether the command succeeded or threw, so each call closes the connection it
            ' opened.
            connBD.Close()
        End Try

    End Sub

    ' Rotina para atualizar registros 
    Private Sub atualizarRegistro(ByVal dr As DataRow)
        atribuirDados(dr)

        ' string para Comando Update
        Dim strUpdateComm As String
        strUpdateComm = "UPDATE Clientes " & "SET " & "Nome = @Nome," & "Endereco= @Endereco," & "Cidade = @Cidade," & "Estado = @Estado," & "Nascimento = @Nascimento," & "Email = @Email," & "Comentarios = @Comentarios" & " WHERE Codigo = @Codigo"

        connBD = New SqlConnection(strcon)

        ' Declara um update command com base em sql text
        Dim comm As New SqlCommand(strUpdateComm, connBD)
        comm.Parameters.AddWithValue("@Nome", txtNome.Text)
        comm.Parameters.AddWithValue("@Endereco", txtEndereco.Text)
        comm.Parameters.AddWithValue("@Cidade", txtCidade.Text)
        comm.Parameters.AddWithValue("@Estado", txtEstado.Text)
        comm.Parameters.AddWithValue("@Nascimento", dr.Item("Nascimento"))
        comm.Parameters.AddWithValue("@Email", txtEmail.Text)
        comm.Parameters.AddWithValue("@Comentarios", txtComentarios.Text)
        ' The key comes from the row at registro, not from txtCodigo, so the WHERE clause always
        ' targets the row being shown.
        comm.Parameters.AddWithValue("@Codigo", dr.Item("Codigo"))
        da.UpdateCommand = comm

        Try
            connBD.Open()
            Dim naf As Integer = comm.ExecuteNonQuery()
            ' Se >0 alterado com sucesso 
            If naf > 0 Then
                ' Exibi msg
                MsgBox("Registro alterado com sucesso.")
                ' Atualiza registro no servidor 
                da.Update(ds, "Clientes")
                ' Limpar o dataset 
                ds.Tables("Clientes").Reset()
                'Preenche de novo
                da.Fill(ds, "Clientes")
                ' Pega novamente
                dt = ds.Tables("Clientes")

            End If

        Catch ex As Exception
            MessageBox.Show("Erro : " & vbCrLf & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connBD.Close()
        End Try


    End Sub

    ' Rotina para eliminar um registro 
    Private Sub eliminarRegistro(ByVal codigo As Integer)

        Dim strDel As String = "DELETE FROM Clientes WHERE Codigo  = " & codigo
        connBD = New SqlConnection(strcon)

        ' Declara um Delete command com base em sql text
        Dim comm As New SqlCommand(strDel, connBD)
        da.DeleteCommand = comm

        Try
            connBD.Open()
            Dim naf As Integer = comm.ExecuteNonQuery()
            ' Se >0 excluido com sucesso 
            If naf > 0 Then
                ' Exibi msg
                MsgBox("Registro Excluído com sucesso.")
                ' Atualiza registro no servidor 
                da.Update(ds, "Clientes")
                ' Limpar o dataset 
                ds.Tables("Clientes").Reset()

                'Preenche de novo
                da.Fill(ds, "Clientes")
                ' Pega novamente
                dt = ds.Tables("Clientes")
                ' Shows the row before the deleted one, so that registro and the boxes agree again.
                btnAnterior_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MessageBox.Show("Erro : " & vbCrLf & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            connBD.Close()
        End Try

    End Sub

    ' Rotina para exibir dados no grupo textos 
    Private Sub exibirDados(ByVal m As Integer)
        Dim dr As DataRow
        Dim n As Integer
        n = dt.Rows.Count - 1

        ' Exits without touching the boxes when the table is empty or m is negative. Every caller
        ' clamps m to at most Rows.Count - 1.
        If m >= 0 And n >= 0 Then
        Else
            Exit Sub
        End If

        ' Obtem linhas como um array , os nomes das linhas são de acordo com as colunas 
        dr = dt.Rows(m)

        '  Atribui dados 
        txtCodigo.Text = dr.Item("Codigo")
        txtNome.Text = dr.Item("Nome")
        txtEndereco.Text = dr.Item("Endereco")
        txtCidade.Text = dr.Item("Cidade")
        txtEstado.Text = dr.Item("Estado")
        txtNascimento.Text = If(IsDBNull(dr.Item("Nascimento")), "", dr.Item("Nascimento"))
        txtEmail.Text = dr.Item("Email")
        txtComentarios.Text = dr.Item("Comentarios")
        ' Para quando testarmos a existência de dados em branco 
        btnAtualizar.Enabled = True
        btnEliminar.Enabled = True

    End Sub


    Private Sub atribuirDados(ByVal dr As DataRow)

        dr.Item("Nome") = txtNome.Text
        dr.Item("Endereco") = txtEndereco.Text
        dr.Item("Cidade") = txtCidade.Text
        dr.Item("Estado") = txtEstado.Text
        ' An empty birth date, or one that cannot be parsed, is stored as DBNull rather than
        ' rejected.
        If txtNascimento.Text.Length = 0 Or Not IsDate(txtNascimento.Text) Then
            dr.Item("Nascimento") = DBNull.Value
        Else
            Dim dtaux As Date
            dtaux = Convert.ToDateTime(Me.txtNascimento.Text)
            Dim dtataux As String
            ' The date is rebuilt as year-month-day without zero padding. For example, 15/03/1990
            ' parsed under a day-first culture becomes "1990-3-15". Parsing uses the current
            ' culture, so the same text can give another date elsewhere.
            dtataux = dtaux.Year.ToString() + "-" + dtaux.Month.ToString() + "-" + dtaux.Day.ToString()
            dr.Item("Nascimento") = dtataux
        End If
        dr.Item("Email") = txtEmail.Text
        dr.Item("Comentarios") = txtComentarios.Text
    End Sub

End Class
