' Holds Client entries in memory and rewrites the given file from them. Update first copies the
' file to a .backup, once, then overwrites it with one block per entry, writing any empty field
' with a leading '#'.
Imports System.IO
Public Class ClientCollection
    Inherits CollectionBase
    Private mo_File As FileInfo
    Public Sub New(ByVal File As FileInfo)
        MyBase.New()
        Me.mo_File = File
    End Sub
    Public Function Add(ByVal Client As Client) As Integer
        Return Me.List.Add(Client)
    End Function

    ''' <summary>
    ''' Matches by Address and removes only the first match. Exit Sub must follow the removal,
    ''' because changing List while For Each is still running makes the next step throw.
    ''' </summary>
    Public Sub Remove(ByVal Client As Client)
        For Each LoopClient As Client In List
            If LoopClient.Address = Client.Address Then
                List.Remove(LoopClient)
                Exit Sub
            End If

        Next
    End Sub
    Public Sub Update()
        ' The backup is made only when none exists, so it keeps the file as it was before the
        ' first Update. CopyTo sits outside the Try, so a missing file throws before anything is
        ' written.
        If Not File.Exists(mo_File.FullName + ".backup") Then
            mo_File.CopyTo(mo_File.FullName + ".backup")
        End If
        Dim writer As StreamWriter
        Try
            ' CreateText empties the file; if the loop throws, Finally still closes the writer,
            ' leaving only the blocks written so far.
            writer = mo_File.CreateText
            Dim LoopClient As Client
            For Each LoopClient In List
                writer.Write("client ")
                writer.Write(LoopClient.Address)
                writer.WriteLine(" {")
                ' Each field line reads "<tab>name<tab> = value", so an empty value gives a line
                ' such as "#<tab>shortname<tab> = ".
                If LoopClient.Shortname = "" Then
                    writer.Write("#")
                End If
                writer.Write(ControlChars.Tab + "shortname" + ControlChars.Tab)


                writer.WriteLine(" = " + LoopClient.Shortname)
                If LoopClient.Secret = "" Then
                    writer.Write("#")
                End If
                writer.Write(ControlChars.Tab + "secret" + ControlChars.Tab + ControlChars.Tab)

                writer.WriteLine(" = " + LoopClient.Secret)
                If LoopClient.NasType = "" Then
                    writer.Write("#")
                End If
                writer.Write(ControlChars.Tab + "nastype" + ControlChars.Tab + ControlChars.Tab)

                writer.WriteLine(" = " + LoopClient.NasType)
                If LoopClient.Login = "" Then
                    writer.Write("#")
                End If
                writer.Write(ControlChars.Tab + "login" + ControlChars.Tab + ControlChars.Tab)

                writer.WriteLine(" = " + LoopClient.Login)
                If LoopClient.Password = "" Then
                    writer.Write("#")
                End If
                writer.Write(ControlChars.Tab + "password" + ControlChars.Tab)

                writer.WriteLine(" = " + LoopClient.Password)
                writer.WriteLine("}")

            Next

        Finally
            If Not writer Is Nothing Then
                writer.Close()
            End If
            writer = Nothing
        End Try


    End Sub
End Class
