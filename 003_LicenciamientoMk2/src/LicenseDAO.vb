Imports System.Net
Imports System.IO
Imports System.Text
Imports Newtonsoft.Json.Linq

Public Class LicenseDAO

    Public _URL = "http://licencias.example/"
    Dim licensorVersion 'Variable que almacena la versión del licensor de la aplicación que lo usa (ZalvaRa/Editor Visual/...)

    ' Constructor de la clase
    ' Version = Versión del licensor utilizado por la aplicación

    Sub New(version As Integer)
        Me.licensorVersion = version
    End Sub

    ' Función que comprueba los datos de la licencia con relación a los almacenados en el servidor
    ' Retorna:
    '       ok/ko   (en función de si es correcta o no la licencia)

    Public Function checkLicense(appId As String, licenseCode As String, fingerPrint As String) As Boolean

        Try

            'Obtengo el nombre de la máquina
            Dim hostName As String = System.Environment.MachineName
            Dim netName As String = System.Environment.UserName

            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/licenses/check")
            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "code=" & licenseCode & "&fingerprint=" & fingerPrint & "&appId=" & appId & "&hostName=" & hostName & "&netName=" & netName
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            'Genero un objeto JSON elemental
            Dim o As JObject = JObject.Parse(responseFromServer)

            'Analizo el contenido del JSON generado
            Dim result As String = o.Property("result")

            If String.Compare(result, "ko") = 0 Then

                'La licencia no es correcta
                MsgBox("La licencia especificada no es correcta")
                Return False

            ElseIf String.Compare(result, "reused") = 0 Then

                MsgBox("Esta licencia está en uso en otro sistema, por favor, contacte con su proveedor de servicios", MsgBoxStyle.Information, "ZalvaRa")
                Return False

            ElseIf String.Compare(result, "ok") = 0 Then

                'La licencia es correcta y está vigente
                Dim invalidChar As Char() = {""""}

                'Genero la clave de registro para el usuario
                My.Computer.Registry.CurrentUser.CreateSubKey("app_license")

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_duration", o("duration").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_id", o("licenseId").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_date_limit", o("dateLimit").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_active", "1")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_licensor_version", licensorVersion.ToString())

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", o("userid").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_nif", o("nif").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_email", o("email").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_company", o("company").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_phone", o("phone").ToString().Trim(invalidChar))

                Return True

            Else
                'Error desconocido, información mal generada
                MsgBox("Error desconocido")
                Return False
            End If

        Catch ex As WebException

            MsgBox("No se puede conectar con el servidor, verifique su conexión y vuelva a intentarlo", MsgBoxStyle.Information, "ZalvaRa")

        Catch ex As Exception
            MsgBox("No se puede validar la licencia", MsgBoxStyle.Information, "ZalvaRa")
        End Try

        Return False


    End Function

    ' Función que descarga del servidor la fecha actual

    Function getServerDate() As String

        If My.Computer.Network.IsAvailable Then

            Try
                If My.Computer.Network.Ping("www.hotmail.com", 1000) Then
                    'Crear peticion y traer la fecha
                    Dim newRqst As WebRequest = WebRequest.Create(_URL & "get-date")
                    Dim responseFromString As Stream = newRqst.GetResponse().GetResponseStream()
                    Dim responseStreamReader As New StreamReader(responseFromString)
                    Dim responseFromServer As String = responseStreamReader.ReadToEnd()
                    responseStreamReader.Close()
                    Return responseFromServer

                Else

                    Return "nocon"

                End If
            Catch ex As Net.NetworkInformation.PingException
                Return "nocon"
            Catch ex As WebException
                Return "nocon"
            End Try
        Else
            Return "nocon"
        End If

    End Function

    ' Función que solicita una licencia de prueba a las X semanas
    ' Retorna:
    '       ok: Se ha generado la licencia
    '       ko: Ya se ha solicitado una licencia de prueba anteriormente

    Public Function requestForTrial(appId As String, fingerPrint As String, company As String, email As String, phone As String, nif As String, graceDays As Integer) As Boolean

        Try
            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/licenses/trial")

            'Obtengo el nombre de la máquina
            Dim hostName As String = System.Environment.MachineName
            Dim netName As String = System.Environment.UserName

            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "fingerprint=" & fingerPrint & "&appId=" & appId & "&company=" & company & "&email=" & email & "&phone=" & phone & "&period=" & graceDays & "&nif=" & nif & "&hostName=" & hostName & "&netName=" & netName
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            'Genero un objeto JSON elemental
            Dim o As JObject = JObject.Parse(responseFromServer)

            'Analizo el contenido del JSON generado
            Dim result As String = o.Property("result")

            If String.Compare(result, "ko") = 0 Then
                'Ya se ha generado una licencia de prueba
                MsgBox("No se puede obtener una prueba gratuíta ya que este equipo ya ha gozado de ella", MsgBoxStyle.Information, "ZalvaRa")
                Return False
            Else

                'Genero la clave de registro para el usuario
                My.Computer.Registry.CurrentUser.CreateSubKey("app_license")
                Dim invalidChar As Char() = {""""}
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_duration", o("duration").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_id", o("licenseId").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_date_limit", o("dateLimit").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content", o("code").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_active", "1")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_licensor_version", licensorVersion.ToString())

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_id", o("userid").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_nif", o("nif").ToString().Trim(invalidChar))
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_email", email)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_company", company)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_user_phone", phone)

                'Genero la licencia correctamente
                Return True

            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ' Función que solicita al servidor los días que restan de licencia

    Function fetchLicenseTimeLimit(license As String, appId As String, fingerprint As String) As String

        Try

            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/license/check_limit_mk2")

            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "license=" & license & "&fingerprint=" & fingerprint
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            'Retorno la cadena que representa el día límite de validez de la licencia
            Return responseFromServer

        Catch ex As Exception
            'Retorno por defecto el valor ALMACENADO en el registro
            Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_date_limit", Nothing)
        End Try

    End Function

    ' Función que solicita la desactivación de una licencia
    '   Retorna: Verdadero si lo consigue, falso en el resto de los casos

    Function requestDisableLicense(license As String, fingerprint As String)

        Try

            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/license/disable")

            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "license=" & license & "&fingerprint=" & fingerprint
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            'Retorno si el servidor ha confirmado la desactivación
            Return String.Compare(responseFromServer, "ok", True) = 0

        Catch ex As Exception
            'Retorno un DEFAULT "False"
            Return False
        End Try

    End Function

    ' Función que actualiza en el servidor la huella de la licencia (de Mk1 a Mk2)

    Public Sub updateFingerPrintMk1toMk2(oldFinger As String, newFinger As String, appId As String, license As String)

        Try

            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/license/update_fingerprint")

            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "license=" & license & "&old=" & oldFinger & "&new=" & newFinger & "&appid=" & appId
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_licensor_version", licensorVersion.ToString())

        Catch ex As Exception
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & appId & "_license", appId & "_license_content_licensor_version", licensorVersion.ToString())
        End Try

    End Sub

    ' Función que informa al servidor de la versión de la aplicación y del licensor

    Public Sub updateServerVersion(license As String, fingerPrint As String, appVersion As Integer, licensorVersion As Integer)

        Try

            'Configuro el request para realizar la llamada
            Dim request As WebRequest = WebRequest.Create(_URL + "/license/versioning")

            request.Method = "POST"

            'Creo el array con el contenido del Post que se va a enviar
            Dim strpost As String = "license=" & license & "&fingerprint=" & fingerPrint & "&licensor_version=" & licensorVersion & "&app_version=" & appVersion
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)

            'Indico la clase de codificación del request
            request.ContentType = "application/x-www-form-urlencoded"

            'Indico el tamaño del contenido que se va a enviar
            request.ContentLength = byteArray.Length

            'Obtengo el Stream del request
            Dim dataStream As Stream = request.GetRequestStream()

            'Escribo el request
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Cierro el Stream
            dataStream.Close()

            'Lanzo la llamada al servidor
            Dim response As WebResponse = request.GetResponse()
            Console.WriteLine(DirectCast(response, HttpWebResponse).StatusDescription)

            'Obtengo el Stream con la respuesta generada por el servidor
            dataStream = response.GetResponseStream()

            'Abro el Stream de la respuesta para recibir la respuesta mediante el objeto StreamReader
            Dim reader As New StreamReader(dataStream)

            'Almaceno la respuesta en la variable string respoonseFromServer
            Dim responseFromServer As String = reader.ReadToEnd()
            response.Close()

        Catch ex As Exception

        End Try

    End Sub

End Class
