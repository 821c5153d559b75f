' Modulos: nomes da biblioteca de módulos do fabricante que o Almox chama qualificados
' (Modulos.classPrincipal, Modulos.classMySQL, Modulos.modMySQL). Cada membro entrega ao módulo
' do próprio Almox que tem a mesma forma (modPrincipal, modMySQL); só a conexão da biblioteca é dela.
Namespace Global.Modulos

    Friend NotInheritable Class classPrincipal

        Public Shared Property strBD_Financeiro As String
            Get
                Return Almox.modPrincipal.strBD_Financeiro
            End Get
            Set(value As String)
                Almox.modPrincipal.strBD_Financeiro = value
            End Set
        End Property

        Public Shared Function GetConfig(parametro As String, Optional ByVal pValorPadrao As String = "") As String
            Return Almox.modPrincipal.getConfig(parametro, pValorPadrao)
        End Function

        Public Shared Sub LimparForm(controle As System.Windows.Forms.Control)
            Almox.modPrincipal.LimparForm(controle)
        End Sub

    End Class

    Friend NotInheritable Class classMySQL

        ' A conexão da própria biblioteca, à parte da do Almox (modMySQL.dbConnection): o Almox não a abre, e
        ' frmPrincipal a fecha ao fechar, sem derrubar a conexão que o login seguinte (Trocar Usuário) abriu.
        Public Shared ReadOnly dbConnection As New ADODB.Connection

        Public Shared Function Executar(ByVal sql As String, Optional ByVal pExibirMensagemErro As Boolean = True, Optional ByVal pGravarErro As Boolean = True, Optional ByRef pRecordsAffected As Integer = 0) As Boolean
            Return Almox.modMySQL.Executar(sql, pExibirMensagemErro, pGravarErro, pRecordsAffected)
        End Function

    End Class

    Friend NotInheritable Class modMySQL

        Public Shared Function Consultar(ByVal sql As String, ByRef rs As ADODB.Recordset, Optional ByVal pExibirMsgErro As Boolean = True, Optional ByVal pIgnorarErro As Boolean = False) As Boolean
            Return Almox.modMySQL.Consultar(sql, rs, pExibirMsgErro, pIgnorarErro)
        End Function

    End Class

End Namespace
