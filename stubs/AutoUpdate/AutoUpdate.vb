' Stand-in for AutoUpdate, the maker's update library (not to be had). Only the members that
' Almox calls (frmPrincipal.MenusMovimentacoesRelatorios: "Gerar update.dat" and "Verificar
' atualizações") are here, doing real work on local files:
'  - modUpdate.MontaUpdateDat writes update.dat in the program folder, one file per line
'    (relative path), leaving out the names given in the first argument (";"-separated).
'  - modUpdate.IniciaVerificacao reads the version offered by the update folder (its version.dat,
'    written the same way as the program's own version.dat) and, when it is higher than this
'    program's version, puts it in strAtualizacaoDisponivel. The update folder comes from the
'    registry value PastaAtualizacao under HKCU\Software\New Service System\<strNomeSistema>,
'    beside the program's other settings; it is a folder on this machine. No network is reached.
Imports System.IO

Namespace AutoUpdate

    Public Module modPrincipal

        Public Enum TipoUpdate
            autoupdate
        End Enum

        Public strAssemblyName As String = ""
        Public strNomeSistema As String = ""
        Public intIdEmpresa As Integer
        Public intIdUsuario As Integer

        Friend Function PastaPrograma() As String
            Return AppDomain.CurrentDomain.BaseDirectory
        End Function

    End Module

    Public Module modUpdate

        ''' <summary>Versão oferecida pela pasta de atualização ("" = nenhuma atualização).</summary>
        Public strAtualizacaoDisponivel As String = ""
        ''' <summary>True quando a verificação é a feita na abertura do sistema.</summary>
        Public bolVerificacaoInicial As Boolean = True

        ''' <summary>
        ''' Grava update.dat na pasta do programa (ou em pPasta, se informada) com a lista dos
        ''' arquivos dessa pasta, exceto os nomeados em pIgnorar (separados por ";").
        ''' </summary>
        Public Sub MontaUpdateDat(pIgnorar As String, pPasta As String)
            Dim pasta As String = If(String.IsNullOrEmpty(pPasta), PastaPrograma(), pPasta)
            Dim ignorar As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each nome As String In (If(pIgnorar, "")).Split(";"c)
                If nome.Trim <> "" Then ignorar.Add(nome.Trim)
            Next

            Dim raiz As String = Path.GetFullPath(pasta).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim linhas As New List(Of String)
            For Each arquivo As String In Directory.GetFiles(raiz, "*", SearchOption.AllDirectories)
                If ignorar.Contains(Path.GetFileName(arquivo)) Then Continue For
                linhas.Add(arquivo.Substring(raiz.Length).Replace(Path.DirectorySeparatorChar, "\"c))
            Next
            linhas.Sort(StringComparer.OrdinalIgnoreCase)

            File.WriteAllLines(Path.Combine(raiz, "update.dat"), linhas.ToArray())
        End Sub

        ''' <summary>
        ''' Compara a versão deste programa com a oferecida pela pasta de atualização configurada e
        ''' guarda em strAtualizacaoDisponivel a versão nova, ou "" se não houver.
        ''' </summary>
        Public Sub IniciaVerificacao(pVerificarPermissaoEmpresa As String, pTipo As TipoUpdate)
            strAtualizacaoDisponivel = ""

            Dim chave As String = "HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema
            Dim pasta As String = CStr(Microsoft.Win32.Registry.GetValue(chave, "PastaAtualizacao", ""))
            If String.IsNullOrEmpty(pasta) OrElse Not Directory.Exists(pasta) Then Exit Sub

            Dim arquivoVersao As String = Path.Combine(pasta, "version.dat")
            If Not File.Exists(arquivoVersao) Then Exit Sub

            Dim oferecida As Version = Nothing
            Dim atual As Version = Reflection.Assembly.GetEntryAssembly().GetName().Version
            If Version.TryParse(File.ReadAllText(arquivoVersao).Trim, oferecida) AndAlso oferecida > atual Then
                strAtualizacaoDisponivel = oferecida.ToString()
            End If
        End Sub

    End Module

End Namespace
