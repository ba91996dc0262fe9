' Keeps two line-based text files in the user's application data folder and shows each one in a
' list box: "original;replacement" pairs in ListBox1 and single entries in ListBox2. On load the
' folder and both files are created if they are missing. leer_rutas then fills the shared
' datos_RUTAS field, which is copied into each list's array and list box. Adding goes through
' AÑADIR_DATO_RUTA and removing through ELIMINAR_RUTA. Both rebuild the data from the list box and
' rewrite the whole file, so the list box is what each file is saved from.
Imports System.IO
Public Class F_Opciones_Zentevel
    Private datos_RUTAS_formatos() As String
    Private datos_RUTAS_SW_formatos() As String

    Public TABLA_CRUZADA_formatos_REEMPLAZAR As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa\Tipos formatos Zentevel.txt"
    Public ruta_sw_formatos As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa\Ruta sw formatos Zentevel.txt"
    Private Sub F_Opciones_Zentevel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim source As String = Nothing
        Dim fs As System.IO.Stream = Nothing
        Dim archivoWrite As System.IO.StreamWriter = Nothing 'Definir aquí una variable tipo StreamWriter
        Dim target As String = Nothing

        Dim sCarpetaSubTemp As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & " \ZalvaRa"

        'Comprobamos si existe la carpeta
        Try
            ' Any failure while creating the folder is ignored, and loading goes on to the next
            ' step.
            If Directory.Exists(sCarpetaSubTemp) = True Then
            Else
                'Creamos subcarpeta temporal
                Directory.CreateDirectory(sCarpetaSubTemp)
            End If
        Catch ex As Exception
            '   ------>EN EL CASO DE QUE NO SE HAYA PODIDO CREAR LA CARPETA

        End Try
        Try
            ' Creating an empty file here lets leer_rutas find it, so its error box does not
            ' appear on first run.
            If File.Exists(TABLA_CRUZADA_formatos_REEMPLAZAR) = True Then
            Else
                fs = System.IO.File.Create(TABLA_CRUZADA_formatos_REEMPLAZAR) : fs.Close()
            End If


            If File.Exists(ruta_sw_formatos) = True Then
            Else
                fs = System.IO.File.Create(ruta_sw_formatos) : fs.Close()
            End If


        Catch ex As Exception

        End Try
        Try
            ' leer_rutas appends to the shared datos_RUTAS field; for an empty file that field
            ' stays Nothing.
            leer_rutas(TABLA_CRUZADA_formatos_REEMPLAZAR)
            datos_RUTAS_formatos = datos_RUTAS
        Catch ex As Exception

        End Try
        Try
            ' Reset because leer_rutas extends datos_RUTAS with ReDim Preserve; without this the
            ' second list would begin with the first file's lines.
            datos_RUTAS = Nothing
            leer_rutas(ruta_sw_formatos)
            datos_RUTAS_SW_formatos = datos_RUTAS

        Catch ex As Exception

        End Try
        Try
            ' Only ListBox1 is guarded against Nothing; for ListBox2 a Nothing array makes
            ' AddRange throw, the Catch absorbs it, and the list stays empty.
            If datos_RUTAS_formatos IsNot Nothing Then ListBox1.Items.AddRange(datos_RUTAS_formatos)
            ListBox2.Items.AddRange(datos_RUTAS_SW_formatos)
        Catch ex As Exception

        End Try


    End Sub


    Private Sub B_añadir_list1_Click(sender As Object, e As EventArgs) Handles B_añadir_list1.Click
        ' Entries of the first list join the two text boxes with ";", so "A" and "B" become "A;B".
        Dim ruta_list1 As String = t_ruta_original.Text & ";" & t_ruta_sustituir.Text

        datos_RUTAS_formatos = AÑADIR_DATO_RUTA(datos_RUTAS_formatos, TABLA_CRUZADA_formatos_REEMPLAZAR, ListBox1, ruta_list1)
    End Sub
    ''' <summary>
    ''' The incoming vector is not read, because the list box is the source; when text is empty it
    ''' returns Nothing and leaves both the list and the file untouched.
    ''' </summary>
    Function AÑADIR_DATO_RUTA(ByVal vector As String(), ByVal ruta As String, ByVal listbox As ListBox, ByVal text As String)
        Dim datos_RUTAS_buscada() As String = Nothing
        If text = "" Then
        Else
            Dim i As Integer
            Dim longituditem As Integer = listbox.Items.Count

            ' After this loop i equals the item count, so ReDim Preserve to index i below adds
            ' exactly one slot.
            For i = 0 To longituditem - 1
                ReDim Preserve datos_RUTAS_buscada(i)
                datos_RUTAS_buscada(i) = listbox.Items.Item(i)
            Next
            listbox.Items.Clear()
            Try
                ' The duplicate check ignores case, so "a;x" is not added if "A;X" is listed; with
                ' an empty list box the array is Nothing, LBound throws, and the Catch builds a
                ' one-item array holding text.
                If PosicionEnArray(datos_RUTAS_buscada, text) = -1 Then
                    ReDim Preserve datos_RUTAS_buscada(i)
                    datos_RUTAS_buscada(i) = text

                End If
                ' Example: items "b;y" and "a;x" plus new text "c;z" give "a;x", "b;y", "c;z",
                ' which is then shown and saved in that order.
                Array.Sort(datos_RUTAS_buscada)
            Catch ex As Exception
                ReDim Preserve datos_RUTAS_buscada(0)
                datos_RUTAS_buscada(0) = text
            End Try

            Dim p As Integer
            For p = 0 To UBound(datos_RUTAS_buscada)
                listbox.Items.Add(datos_RUTAS_buscada(p))

            Next p
            ' Constructing the StreamWriter creates or truncates the file at ruta, so the
            ' FileExists check below passes and the file is fully rewritten.
            Dim sw As New System.IO.StreamWriter(ruta)


            Dim source As String = Nothing
            Dim fs As System.IO.Stream = Nothing
            Dim archivoWrite As System.IO.StreamWriter = Nothing 'Definir aquí una variable tipo StreamWriter
            Dim target As String = Nothing
            If File.Exists(TABLA_CRUZADA_formatos_REEMPLAZAR) = True Then
            Else
                fs = System.IO.File.Create(TABLA_CRUZADA_formatos_REEMPLAZAR) : fs.Close()
            End If

            If My.Computer.FileSystem.FileExists(ruta) Then


                Dim k As Integer
                For k = 0 To UBound(datos_RUTAS_buscada)

                    sw.WriteLine(datos_RUTAS_buscada(k))

                Next k

                sw.Close()
            End If

        End If
        vector = datos_RUTAS_buscada


        Return vector
    End Function
    ''' <summary>
    ''' Returns the first index whose entry matches ignoring case, or -1 when none does.
    ''' </summary>
    Private Function PosicionEnArray(ByVal Matriz() As String, ByVal Buscamos As String) As Single
        Dim Cont As Single
        For Cont = LBound(Matriz) To UBound(Matriz)
            If LCase(Matriz(Cont)) = LCase(Buscamos) Then PosicionEnArray = Cont : Exit Function
        Next
        PosicionEnArray = -1
    End Function

    Private Sub B_añadir_list2_Click(sender As Object, e As EventArgs) Handles B_añadir_list2.Click
        Try


            ReDim datos_RUTAS_SW_formatos(0)
            Try

                ' The selected entry is removed first, so adding while an item is selected
                ' replaces that item; with no selection RemoveAt(-1) throws, the inner Catch
                ' absorbs it, and the text is simply added.
                datos_RUTAS_SW_formatos = ELIMINAR_RUTA(ListBox2, ruta_sw_formatos, datos_RUTAS_SW_formatos)
            Catch ex As Exception

            End Try

            datos_RUTAS_SW_formatos = AÑADIR_DATO_RUTA(datos_RUTAS_SW_formatos, ruta_sw_formatos, ListBox2, t_ruta_sw_formatos.Text)


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Needs a selected item; callers either check SelectedIndex first or catch the exception from
    ''' RemoveAt.
    ''' </summary>
    Function ELIMINAR_RUTA(ByVal LISTBOX As ListBox, ByVal RUTA As String, ByVal VECTOR As String())
        ' Función que devuelve el mismo array que se le pasa en el argumento VECTOR.
        ' Elimina la ruta que se selecciona en el LISTBOX (ese listbox corresponde al mismo del Formulario) y guarda la lista en RUTA

        Dim i As Integer = LISTBOX.SelectedIndex
        LISTBOX.Items.RemoveAt(i)

        Dim target As String = RUTA
        ' Opening the writer truncates the file, so the remaining items, in list box order, become
        ' its whole content.
        Dim archivoWrite As New System.IO.StreamWriter(target)
        If My.Computer.FileSystem.FileExists(target) Then

            For i = 0 To LISTBOX.Items.Count - 1
                archivoWrite.WriteLine(LISTBOX.Items(i))

            Next

            archivoWrite.Close()
        End If

        'Hacemos lista auxiliar
        Dim Auxiliar() As String = Nothing
        Dim g As Integer
        g = LISTBOX.Items.Count
        For i = 0 To g - 1

            ReDim Preserve Auxiliar(i)

            Auxiliar(i) = LISTBOX.Items(i)
        Next

        Return VECTOR
    End Function

    Private Sub B_eliminar_list2_Click(sender As Object, e As EventArgs) Handles B_eliminar_list2.Click
        ' With no selection ELIMINAR_RUTA would throw from RemoveAt, and this handler has no
        ' Catch.
        If ListBox2.SelectedIndex = -1 Then Exit Sub
        ReDim datos_RUTAS_SW_formatos(0)
        datos_RUTAS_SW_formatos = ELIMINAR_RUTA(ListBox2, ruta_sw_formatos, datos_RUTAS_SW_formatos)
    End Sub

    Private Sub B_eliminar_list1_Click(sender As Object, e As EventArgs) Handles B_eliminar_list1.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ReDim datos_RUTAS_formatos(0)
        datos_RUTAS_formatos = ELIMINAR_RUTA(ListBox1, TABLA_CRUZADA_formatos_REEMPLAZAR, datos_RUTAS_formatos)
    End Sub


    ''' <summary>
    ''' Shared buffer that leer_rutas fills; callers copy it out and set it to Nothing between
    ''' reads.
    ''' </summary>
    Dim datos_RUTAS() As String
    Sub leer_rutas(ByVal source As String)
        Dim encontrado As String = Nothing

        Dim contador_array = New ArrayList()


        If My.Computer.FileSystem.FileExists(source) Then
            Dim sr As System.IO.StreamReader
            sr = IO.File.OpenText(source)
            Dim mensaje As String
            Dim n As Integer = 0
            Do
                mensaje = sr.ReadLine

                If Not mensaje Is Nothing Then
                    ' An error while storing a line sends control to the alfi label at the end of
                    ' the loop, which skips the increment of n for that line.
                    On Error GoTo alfi
                    ReDim Preserve datos_RUTAS(n)
                    datos_RUTAS(n) = mensaje
                    n = n + 1
                End If
alfi:
            Loop Until mensaje Is Nothing
            sr.Close()

        Else
            ' Shown only when the file is absent, for example if creating it on load failed;
            ' datos_RUTAS is then left as it was.
            MsgBox("No se puede leer el archivo de configuración del servidor SQL en la ruta: " & vbNewLine & source, MsgBoxStyle.Critical, "error")
        End If
    End Sub
End Class
