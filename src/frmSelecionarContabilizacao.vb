' Switches the accounting scheme between two yearly layouts, restricted to the user whose id is 0.
' Aplicar sets the account mask config for the chosen year. It then empties natureza, plano_contas
' and fornecedor and refills each one from its year-suffixed copy, logging every step with a
' timestamp. A wait form stays open while the work runs.
Imports Almox.modMySQL
Imports Almox.modPrincipal
Public Class frmSelecionarContabilizacao

    Private Sub AddLog(pMensagem As String)
        lbLog.Items.Add("[" & Format(Now, "HH:mm:ss") & "] " & pMensagem)
    End Sub

    ''' <summary>
    ''' Select Case True runs the first branch whose radio button is checked. btAplicar_Click
    ''' guarantees that one of the two is checked.
    ''' </summary>
    Private Sub Aplicar()
        Dim frmAg As New frmAguarde
        frmAg.Show(Me)

        AddLog("Iniciando o processo...")

        Select Case True
            Case rbContab2014.Checked
                AddLog("Alteração na máscara das contas...")
                ' The 2014 mask has 14 digit positions in 7 groups (3,2,1,1,2,2,3).
                setConfig("contabilizacao.conta.mascara", "###,##,#,#,##,##,###", "")
                AddLog("Concluído.")

                AddLog("Alteração na tabela de natureza de movimentação...")
                ' TRUNCATE empties the table before the copy. If the INSERT then fails, the table
                ' stays empty. INSERT … SELECT * needs the copy table to have the same column
                ' layout.
                Executar("TRUNCATE TABLE `natureza` ", True, True, 0)
                Executar("INSERT INTO `natureza` (SELECT * FROM `natureza_2014`) ", True, True, 0)
                AddLog("Concluído.")

                AddLog("Alteração na tabela de plano de contas...")
                Executar("TRUNCATE TABLE `plano_contas` ", True, True, 0)
                Executar("INSERT INTO `plano_contas` (SELECT * FROM `plano_contas_2014`) ", True, True, 0)
                AddLog("Concluído.")

                AddLog("Alteração na tabela de fornecedores...")
                Executar("TRUNCATE TABLE `fornecedor` ", True, True, 0)
                Executar("INSERT INTO `fornecedor` (SELECT * FROM `fornecedor_2014`) ", True, True, 0)
                AddLog("Concluído.")

            Case rbContab2015.Checked
                AddLog("Alteração na máscara das contas...")
                ' The 2015 mask has 15 digit positions in 7 groups (4,1,2,2,2,1,3).
                setConfig("contabilizacao.conta.mascara", "####,#,##,##,##,#,###", "")
                AddLog("Concluído.")

                AddLog("Alteração na tabela de natureza de movimentação...")
                Executar("TRUNCATE TABLE `natureza` ", True, True, 0)
                Executar("INSERT INTO `natureza` (SELECT * FROM `natureza_2015`) ", True, True, 0)
                AddLog("Concluído.")

                AddLog("Alteração na tabela de plano de contas...")
                Executar("TRUNCATE TABLE `plano_contas` ", True, True, 0)
                Executar("INSERT INTO `plano_contas` (SELECT * FROM `plano_contas_2015`) ", True, True, 0)
                AddLog("Concluído.")

                AddLog("Alteração na tabela de fornecedores...")
                Executar("TRUNCATE TABLE `fornecedor` ", True, True, 0)
                Executar("INSERT INTO `fornecedor` (SELECT * FROM `fornecedor_2015`) ", True, True, 0)
                AddLog("Concluído.")
        End Select

        frmAg.Close()

        AddLog("Processo concluído!")

        MsgBox("Concluído!", MsgBoxStyle.Information)

    End Sub

    Private Sub btAplicar_Click(sender As Object, e As EventArgs) Handles btAplicar.Click
        If rbContab2014.Checked Or rbContab2015.Checked Then
            Aplicar()
        Else
            MsgBox("Selecione uma opção!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmSelecionarContabilizacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is used without a check, so the form must have been shown with an owner.
        Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmSelecionarContabilizacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any user other than id 0 is refused, and the form closes right away during Load.
        If usuario.id <> 0 Then
            MsgBox("Somente o administrador do sistema pode acessar este recurso!", MsgBoxStyle.Exclamation)
            Me.Close()
        End If
    End Sub
End Class
