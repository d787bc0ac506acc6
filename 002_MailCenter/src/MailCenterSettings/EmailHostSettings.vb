Namespace MailCenterSettings
''' <summary>
''' Holds the two values stored in mchcnfg.ini: the first line gives WebSite and the second gives
''' ImageUrl.
''' </summary>
Public Class mcMailHost
    Public Property WebSite As String
    Public Property ImageUrl As String
End Class
Module EmailHostSettings
    ''' <summary>
    ''' Reads the file by line position, not by key. Each line is split on "~" and only the piece
    ''' after the first "~" is kept. A missing file or a line without "~" lands in the Catch, which
    ''' shows a message box and returns whatever was filled so far.
    ''' </summary>
    Public Function getMailHost() As mcMailHost
        Dim hostsettings As mcMailHost
        hostsettings = New mcMailHost

        Dim myFilePath As String
        myFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\mchcnfg.ini"

        Try
            Using sr As New System.IO.StreamReader(myFilePath)
                Dim TextLine As String = sr.ReadLine()
                Dim configValue() As String

                ' An empty file returns the object with both properties Nothing and shows no
                ' message.
                If TextLine Is Nothing Then
                    Return hostsettings
                End If

                configValue = Split(TextLine, "~")
                hostsettings.WebSite = configValue(1)

                TextLine = sr.ReadLine()
                If TextLine Is Nothing Then
                    Return hostsettings
                End If

                configValue = Split(TextLine, "~")
                hostsettings.ImageUrl = configValue(1)

                TextLine = sr.ReadLine()

            End Using
        Catch ex As Exception
            MsgBox("No email webhost found", , "Mail Center Email Host")
        End Try

        Return hostsettings
    End Function

    ''' <summary>
    ''' The folder is created outside the Try, so a failure there reaches the caller.
    ''' FileMode.Create truncates any old file, and the two lines are written in the order
    ''' getMailHost reads them. Their "mch" and "mchpic" prefixes are ignored on reading.
    ''' </summary>
    Public Sub UpdateMailHost(ByVal mcmhost As mcMailHost)
        If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter") Then
            System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter")
        End If

        Try
            Dim myFilePath As String
            myFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\mchcnfg.ini"

            Dim fs As System.IO.FileStream = _
               New System.IO.FileStream(myFilePath, IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As System.IO.StreamWriter = _
               New System.IO.StreamWriter(fs)

            sw.WriteLine("mch~" & mcmhost.WebSite)
            sw.WriteLine("mchpic~" & mcmhost.ImageUrl)

            ' Closing the writer flushes it and also closes the FileStream beneath it.
            sw.Close()
            sw = Nothing
            fs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub


End Module
End Namespace
