' Uploads one local file to an FTP server in binary mode and returns whether it succeeded. The
' whole file is read into memory, its length is set as the content length, and then it is written
' to the request stream. Fetching the response completes the transfer. Any exception shows a
' warning and returns False.
Imports System.Net
Imports System.IO

Module modFTP
    Function uploadArquivo(ByVal arg_Servidor_FTP As String, ByVal arg_Usuario As String, ByVal arg_Senha As String, _
                           ByVal arg_Path_Arquivo As String, ByVal arg_Nome_Arquivo As String) As Boolean

        Try
            ' Informa o arquivo de destino no servidor FTP
            Dim reqFTP As FtpWebRequest = DirectCast( _
                FtpWebRequest.Create(New Uri( _
                    "ftp://" & arg_Servidor_FTP & "/" & arg_Nome_Arquivo)), FtpWebRequest)

            reqFTP.Method = WebRequestMethods.Ftp.UploadFile
            reqFTP.UseBinary = True

            ' Abre o arquivo
            Dim arquivo_bts() As Byte
            Using fs As New FileStream(arg_Path_Arquivo, FileMode.Open)
                Dim br As New BinaryReader(fs)
                ' The length is cast to Integer, so a file over 2 GB overflows and is reported as
                ' a failed upload by the Catch below.
                arquivo_bts = br.ReadBytes(CType(fs.Length, Integer))
                br.Close()
                fs.Close()
            End Using

            reqFTP.ContentLength = arquivo_bts.Length

            ' Informa credenciais para acesso ao FTP
            reqFTP.Credentials = New NetworkCredential(arg_Usuario, arg_Senha)

            ' Envia arquivo para o servidor FTP
            Using RqStream As Stream = reqFTP.GetRequestStream
                RqStream.Write(arquivo_bts, 0, arquivo_bts.Length)
                RqStream.Close()
            End Using

            ' The server's reply is only requested here, so FTP errors such as rejected
            ' credentials surface here as exceptions.
            Dim resp As FtpWebResponse = reqFTP.GetResponse
            resp.Close()

            Return True
        Catch ex As Exception
            MsgBox("Arquivo " & arg_Nome_Arquivo & " não enviado!", MsgBoxStyle.Exclamation, "Atenção")
            Return False
        End Try
    End Function

End Module
