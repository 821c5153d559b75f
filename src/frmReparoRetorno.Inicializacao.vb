' Holds the per-instance state of the frmReparoRetorno form, along with its constructor and
' disposal. The state includes three parallel twelve-entry tables describing the columns of a
' query over table alias s, plus a counter, a collection and fields for a sucata-related nature,
' all reset with each new form.
Imports Modulos.util

Partial Public Class frmReparoRetorno
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim auxRecordsAffected As Integer = 0

    Dim entradasExistentes As New Collection

    ''' <summary>
    ''' Each row pairs a column header with a one-letter code; row order matches p7_saida and
    ''' p8_saida, so index i in all three refers to the same column.
    ''' </summary>
    Dim p6_saida As String(,) = {{"Código Saída", "D"},
                                 {"Data RM", "C"},
                                 {"Data Saída", "C"},
                                 {"Almox", "C"},
                                 {"Ordem", "E"},
                                 {"SubOrdem", "E"},
                                 {"Natureza", "E"},
                                 {"Beneficiado", "E"},
                                 {"Descrição", "E"},
                                 {"Endereço", "E"},
                                 {"Requisitante", "E"},
                                 {"Recebedor", "E"}}

    ''' <summary>
    ''' Select expressions in display form: the id is zero-padded to five digits (id 42 becomes
    ''' 00042) and dates become dd/mm/yyyy text, each aliased to a column name.
    ''' </summary>
    Dim p7_saida As String() = {"CONVERT(LPAD(`s`.`id`, 5, '0') USING utf8) AS `id_saida`",
                                "CONVERT(DATE_FORMAT(`s`.`data_requisicao`,'%d/%m/%Y') USING utf8) AS `data_requisicao`",
                                "CONVERT(DATE_FORMAT(`s`.`data_saida`,'%d/%m/%Y') USING utf8) AS `data_saida`",
                                "`s`.`almox`",
                                "`s`.`ordem`",
                                "`s`.`subordem`",
                                "`s`.`natureza`",
                                "`s`.`beneficiado`",
                                "`s`.`descricao`",
                                "`s`.`endereco`",
                                "`s`.`requisitante`",
                                "`s`.`recebedor`"}

    ''' <summary>
    ''' Same columns as p7_saida, but without aliases, and with the dates left as raw column values
    ''' rather than formatted text.
    ''' </summary>
    Dim p8_saida As String() = {"CONVERT(LPAD(`s`.`id`, 5, '0') USING utf8)",
                                "`s`.`data_requisicao`",
                                "`s`.`data_saida`",
                                "`s`.`almox`",
                                "`s`.`ordem`",
                                "`s`.`subordem`",
                                "`s`.`natureza`",
                                "`s`.`beneficiado`",
                                "`s`.`descricao`",
                                "`s`.`endereco`",
                                "`s`.`requisitante`",
                                "`s`.`recebedor`"}

    ''' <summary>
    ''' These start as zero, empty strings and False for every new form instance.
    ''' </summary>
    Dim id_natureza_dif_sucata As Integer = 0
    Dim descricao_natureza_dif_sucata As String = ""
    Dim conta_credito_dif_sucata As String = ""
    Dim conta_debito_dif_sucata As String = ""
    Dim chamadaSucata As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Dispose still runs even if disposing the components
        ' throws.
        Try
            ' The components are disposed only on an explicit Dispose call (disposing is True) and
            ' only when the container is not Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
