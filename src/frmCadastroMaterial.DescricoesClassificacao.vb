Imports ADODB

Partial Public Class frmCadastroMaterial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Description of a code in one of the vida classification tables (empty when not found).
    ''' </summary>
    Private Function DescricaoClassificacao(ByVal sql As String, ByVal pParametros() As Object) As String
        ' Returns "" when the query fails or finds no row, so callers replace an old description
        ' with an empty one rather than keep it. The SQL must select a column named descricao.
        Dim rs As New Recordset
        DescricaoClassificacao = ""
        If Consultar(sql, pParametros, rs, True, False) Then
            If rs.RecordCount > 0 Then DescricaoClassificacao = rs.Fields("descricao").Value & ""
            rs.Close()
        End If
    End Function

    ''' <summary>
    ''' The three UC type lookups differ only in the boxes they fill, and all read cad_tipo_uc in
    ''' the integration database named by the integracao.bd.vida setting.
    ''' </summary>
    Public Sub LocalizarTipoUC(ByVal codigo As String)
        If Not IsNumeric(codigo) Then Exit Sub
        txtCodigoTipoUC.Text = codigo
        txtDescrTipoUC.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_uc` WHERE `cod_tipo_uc` = ?", New Object() {CLng(codigo)})
    End Sub

    Public Sub LocalizarTipoUC2(ByVal codigo As String)
        If Not IsNumeric(codigo) Then Exit Sub
        txtCodigoTipoUC2.Text = codigo
        txtDescrTipoUC2.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_uc` WHERE `cod_tipo_uc` = ?", New Object() {CLng(codigo)})
    End Sub

    Public Sub LocalizarTipoUC3(ByVal codigo As String)
        If Not IsNumeric(codigo) Then Exit Sub
        txtCodigoTipoUC3.Text = codigo
        txtDescrTipoUC3.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_uc` WHERE `cod_tipo_uc` = ?", New Object() {CLng(codigo)})
    End Sub

    ''' <summary>
    ''' The asset type is described per UC type (cad_tipo_bem is keyed by both codes).
    ''' </summary>
    Public Sub LocalizarTipoBem(ByVal codigo As String)
        ' Without a numeric UC type on screen, the call does nothing and both boxes keep their
        ' previous text. This is why CarregaStatusClassificacao fills txtCodigoTipoUC before
        ' calling this method.
        If Not IsNumeric(codigo) Or Not IsNumeric(txtCodigoTipoUC.Text) Then Exit Sub
        txtCodigoTipoBem.Text = codigo
        txtDescrTipoBem.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_tipo_bem` WHERE `cod_tipo_bem` = ? AND `cod_tipo_uc` = ?", New Object() {CLng(codigo), CLng(txtCodigoTipoUC.Text)})
    End Sub

    ''' <summary>
    ''' The UAR lookup follows the same rule as the asset type: the cad_uar key pairs the UAR code
    ''' with the UC type on screen, so a missing UC type leaves the boxes as they were.
    ''' </summary>
    Public Sub LocalizarUAR(ByVal codigo As String)
        If Not IsNumeric(codigo) Or Not IsNumeric(txtCodigoTipoUC.Text) Then Exit Sub
        txtCodigoUAR.Text = codigo
        txtDescrUAR.Text = DescricaoClassificacao("SELECT `descricao` FROM `" & getConfig("integracao.bd.vida", "").Replace("`", "``") & "`.`cad_uar` WHERE `cod_uar` = ? AND `cod_tipo_uc` = ?", New Object() {CLng(codigo), CLng(txtCodigoTipoUC.Text)})
    End Sub

End Class
