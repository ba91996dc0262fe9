' Keeps an editable list of excluded paths in three places: ListBox2, the shared array
' datos_RUTAS_excluidas, and the file "Rutas excluidas.ini" under tmpPath. On load, leer_rutas
' reads the file into datos_RUTAS, which is copied to the shared array and shown in the list.
' Adding and removing both treat the ListBox as the source of truth. Each rebuilds the array from
' the list items and rewrites the file with one path per line.
Imports System.IO

Public Class F_RUTAS
    Public Sub Form_RUTAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both buttons reuse this path, so the load must run before any add or delete.
        rutas_excluidas = tmpPath & "\Rutas excluidas.ini"

        'CARGAMOS LAS RUTAS EXCLUIDAS
        Try
            Call leer_rutas(rutas_excluidas)
            datos_RUTAS_excluidas = datos_RUTAS
        Catch ex As Exception
        End Try

        Try
            ' If the array is Nothing, AddRange throws and the list stays empty.
            ListBox2.Items.AddRange(datos_RUTAS_excluidas)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B_añadir_list2_Click(sender As Object, e As EventArgs) Handles B_añadir_list2.Click
        datos_RUTAS_excluidas = AÑADIR_DATO_RUTA(datos_RUTAS_excluidas, rutas_excluidas, ListBox2, t_ruta_excluir)
    End Sub

    Function AÑADIR_DATO_RUTA(vector As Object, ruta As String, listbox As ListBox, textbox As TextBox)

        Dim vectorR() As String = Nothing
        Dim n, i As Integer

        If textbox.Text <> "" Then

            n = listbox.Items.Count

            For i = 0 To n - 1
                ReDim Preserve vectorR(i)
                vectorR(i) = listbox.Items.Item(i)
            Next

            Try
                ' With an empty list the text goes into slot 0 here, so the duplicate check below
                ' finds it and does not append it twice.
                If listbox.Items.Count = 0 Then
                    ReDim Preserve vectorR(0)
                    vectorR(0) = textbox.Text
                End If
            Catch ex As Exception
            End Try

            listbox.Items.Clear()

            ' The test ignores case, so "C:\Temp" is not added when "c:\temp" is already listed.
            If PosicionEnArray(vectorR, textbox.Text) = -1 Then
                ReDim Preserve vectorR(i)
                vectorR(i) = textbox.Text
            Else
            End If

            Try
                Array.Sort(vectorR)
            Catch ex As Exception
            End Try

            Try
                For i = 0 To UBound(vectorR)
                    listbox.Items.Add(vectorR(i))
                Next i
            Catch ex As Exception
            End Try

            'Guardamos en el archivo
            Try
                ' Deleting first, then opening a fresh writer, replaces the whole file with the
                ' sorted list.
                If File.Exists(ruta) Then
                    File.Delete(ruta)
                End If

            Catch ex As Exception
            End Try

            Try
                Dim miStreamWriter As New System.IO.StreamWriter(ruta)
                With My.Computer.FileSystem
                    Try
                        For i = 0 To UBound(vectorR)
                            miStreamWriter.WriteLine(vectorR(i))
                        Next

                        miStreamWriter.Close()
                    Catch ex As Exception
                        miStreamWriter.Close()
                    End Try
                End With
            Catch ex As Exception
            End Try


        End If

        ' With an empty text box nothing is touched and Nothing is returned, which the caller
        ' stores in the shared array.
        vector = vectorR
        Return vector
    End Function

    ''' <summary>
    ''' Returns the first matching index or -1. If Matriz is Nothing, LBound throws and the function
    ''' falls out of the Catch returning 0.
    ''' </summary>
    Private Function PosicionEnArray(ByVal Matriz() As String, ByVal Buscamos As String) As Single
        'Sirve para determinar si en la Matriz aparece el
        'texto que buscamos, case insensitive.
        Dim i As Single, I1 As Single, I2 As Single
        Try
            I1 = LBound(Matriz, 1)
            I2 = UBound(Matriz, 1)
            For i = I1 To I2
                If LCase(Matriz(i)) = LCase(Buscamos) Then
                    Return i
                End If
            Next i
            Return -1
        Catch ex As Exception
        End Try
    End Function

    Private Sub B_eliminar_list2_Click(sender As Object, e As EventArgs) Handles B_eliminar_list2.Click
        datos_RUTAS_excluidas = New String(0) {}
        datos_RUTAS_excluidas = ELIMINAR_RUTA(ListBox2, rutas_excluidas, datos_RUTAS_excluidas)
    End Sub

    Function ELIMINAR_RUTA(ByVal LISTBOX As ListBox, ByVal RUTA As String, ByVal VECTOR As Object)

        Dim indexEditar As Integer
        Dim nomArch As String
        Dim VECTORr() As String
        Dim sw As StreamWriter
        Dim fs As Microsoft.VisualBasic.MyServices.FileSystemProxy
        Dim n As Integer

        ' With no item selected, SelectedIndex is -1 and nothing is removed.
        indexEditar = LISTBOX.SelectedIndex
        If indexEditar >= 0 Then LISTBOX.Items.RemoveAt(indexEditar)

        'ACTUALIZAMOS EL ARCH.TXT
        nomArch = RUTA
        ' Opening the writer creates or truncates the file, so the FileExists test below succeeds
        ' and the remaining items are written.
        sw = New System.IO.StreamWriter(nomArch)

        fs = My.Computer.FileSystem
        If fs.FileExists(nomArch) = True Then
            With LISTBOX.Items

                For indexEditar = 0 To .Count - 1

                    sw.WriteLine(.Item(indexEditar))
                Next

            End With

            sw.Close()

        End If
        fs = Nothing


        'ACTUALIZAMOS array
        VECTORr = Nothing
        ' The array is rebuilt from what remains; an emptied list yields Nothing.
        n = LISTBOX.Items.Count
        For indexEditar = 0 To n - 1
            ReDim Preserve VECTORr(indexEditar)
            VECTORr(indexEditar) = LISTBOX.Items.Item(indexEditar)
        Next

        Return VECTORr
    End Function

End Class
