Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography
Imports System.Net.NetworkInformation

''' <summary>
''' Coordinates license checks for one app. It keeps state under
''' HKEY_CURRENT_USER\&lt;appId&gt;_license, chooses a machine fingerprint, asks the late-bound DAO
''' to check with the server, and reports results to the form.
''' </summary>
Public Class LicenseController
    ''' <summary>
    ''' Created in the constructor from the licensor version and used for every server call; if
    ''' construction fails it stays Nothing, and later calls fail inside their own Try blocks.
    ''' </summary>
    Private dao As Object
    ''' <summary>
    ''' Any object with returnLicenseStatus and returnLicenseNumber; these are called late-bound, so
    ''' a missing member only fails at run time.
    ''' </summary>
    Private form As Object
    Private graceDays As Object
    Private currentLicenseInstalled As Object
    Private licensorVersion As Object
    Private appVersion As Object
    Private currentAppId As Object
    ''' <summary>
    ''' License content read by silentLicenseCheck before it starts the fingerprint upgrade thread,
    ''' which reads this field.
    ''' </summary>
    Private currentLicense As Object

    ''' <summary>
    ''' Any exception, including one from creating LicenseDAO, is swallowed, and the object is still
    ''' returned.
    ''' </summary>
    Public Sub New(ByRef form As Object, grace_days As Integer, licensor_version As Integer, app_version As Integer, app_id As String)
        Me.form = form
        Me.graceDays = grace_days
        Me.licensorVersion = licensor_version
        Me.appVersion = app_version
        Me.currentAppId = app_id

        Try
            dao = New LicenseDAO(licensorVersion)
            ' Started only after the fields above are assigned, because sendVersionToServer reads
            ' them; the constructor does not wait for it.
            Dim ainda As Thread = New Thread(AddressOf Me.sendVersionToServer)
            ainda.Start()

        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends data only when license content is stored: that content, the fingerprint in the stored
    ''' format, and both versions. Errors end the thread silently.
    ''' </summary>
    Private Sub sendVersionToServer()
        Try
            Dim isLicensed As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & currentAppId & "_license", currentAppId & "_license_content", Nothing) IsNot Nothing
            If (isLicensed) Then
                dao.updateServerVersion(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & currentAppId & "_license", currentAppId & "_license_content", Nothing),
                                        getFingerPrintWrapper(currentAppId), appVersion, licensorVersion)

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored content, or Nothing when the key or value is missing or the read fails,
    ''' and caches it in currentLicenseInstalled.
    ''' </summary>
    Public Function checkLicense(appID As String) As String
        Try
            Dim localCheck As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appID + "_license",
                                                                     appID + "_license_content", Nothing)

            currentLicenseInstalled = localCheck
            Return localCheck
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Stores the license only after the server accepts it for this machine's fingerprint; no path
    ''' returns an explicit value, so callers always get Nothing.
    ''' </summary>
    Public Function writeLicense(appID As String, license As String)
        Try

            Dim fprint As String

            ' A missing licensor-version value marks an install that still uses the processor-hash
            ' print; once it is present, the MAC print is used.
            If (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appID + "_license",
                      appID + "_license_content_licensor_version", Nothing) Is Nothing) Then
                fprint = Me.getFingerPrint()
            Else
                fprint = Me.getFingerPrintMK2()
            End If

            If dao.checkLicense(appID, license, fprint) Then
                ' This creates HKCU\app_license, a different key from the appID_license key below,
                ' which SetValue creates on its own if needed.
                My.Computer.Registry.CurrentUser.CreateSubKey("app_license")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appID + "_license", appID + "_license_content", license)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appID + "_license", appID + "_license_content_active", "1")
                ' From this write on, every fingerprint selector in this class picks
                ' getFingerPrintMK2. The check above used the print chosen before the write.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appID + "_license", appID + "_license_content_licensor_version", Me.licensorVersion.ToString)
                MsgBox("La licencia es válida, reinicie la aplicación para aplicar los cambios")
                form.returnLicenseStatus(True)
            Else
                'Id o licencia no son válidos. controlar desde la capa de visualización
                Return Nothing
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Shared by sendVersionToServer and silentLicenseCheck so that server calls use the same
    ''' fingerprint format as writeLicense.
    ''' </summary>
    Public Function getFingerPrintWrapper(appId) As String
        Try
            If (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" & appId & "_license",
                                              appId & "_license_content_licensor_version", Nothing) Is Nothing) Then
                Return Me.getFingerPrint()
            Else
                Return Me.getFingerPrintMK2()
            End If
        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' Uses the first adapter that GetAllNetworkInterfaces returns, formatted as bare hex digits
    ''' (e.g. 001122AABBCC). So the adapter order decides the print, and with no adapters the failed
    ''' index returns Nothing.
    ''' </summary>
    Public Function getFingerPrintMK2() As String
        Try
            Dim Interfaces() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
            Return Interfaces(0).GetPhysicalAddress().ToString
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' MD5 of the ASCII bytes of the ProcessorId list, written as 32 uppercase hex digits in 8
    ''' groups of 4 joined by 7 hyphens.
    ''' </summary>
    Public Function getFingerPrint() As String
        Try
            Dim md5 As MD5 = New MD5CryptoServiceProvider()
            Dim encoding As ASCIIEncoding = New ASCIIEncoding()
            Dim fingerPrintController = New FingerPrint()
            Dim data As String = fingerPrintController.getFingerPrint()
            Dim encodedData As Byte() = md5.ComputeHash(encoding.GetBytes(data))
            data = String.Empty
            For i = 0 To encodedData.Length - 1
                Dim b As Byte = encodedData(i)
                Dim u = CInt(b)
                ' High nibble first, then low. For byte 0x3C (60), plr is 3 and lor is 12, which
                ' becomes ChrW(12 - 10 + 65) = "C", giving "3C".
                Dim lor = u And 15
                Dim plr = (u >> 4) And 15
                If plr > 9 Then
                    data += ChrW(plr - 10 + 65).ToString
                Else
                    data += plr.ToString
                End If
                If lor > 9 Then
                    data += ChrW(lor - 10 + 65).ToString
                Else
                    data += lor.ToString
                End If
                ' A hyphen follows every second byte (indexes 1, 3 … 13) but never the last one,
                ' at index 15.
                If i + 1 <> encodedData.Length AndAlso (i + 1) Mod 2 = 0 Then
                    data += "-"
                End If
            Next
            Return data
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Thread entry started by silentLicenseCheck; it passes both fingerprints, the app id and
    ''' currentLicense to the DAO, so currentLicense must be set before the thread starts.
    ''' </summary>
    Public Function updateFingerPrintMk1toMk2()
        Try
            dao.updateFingerPrintMk1toMk2(getFingerPrint(), getFingerPrintMK2(), currentAppId, currentLicense)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' On each path that completes, returnLicenseStatus is called exactly once; a swallowed
    ''' exception leaves the form with no status.
    ''' </summary>
    Public Function silentLicenseCheck(appId As String)
        Try
            ' Assigned before the upgrade thread starts, because that thread reads this field.
            currentLicense = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content", Nothing)
            Dim procedimientos = New Thread(AddressOf Me.updateFingerPrintMk1toMk2)
            procedimientos.Start()
            Dim isLicensed As Boolean = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content", Nothing) IsNot Nothing
            If (isLicensed) Then
                ' The stored limit must exist and be yyyy-MM-dd; otherwise ParseExact throws and
                ' the check ends with no status reported.
                Dim dateLimit As Date = Date.ParseExact(checkTimeLimit(appId), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

                'Get Date Limit
                Dim serverDate As Date = Date.ParseExact(dao.fetchLicenseTimeLimit(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content", Nothing), appId, getFingerPrintWrapper(appId)), "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                ' The server limit wins whether it is earlier or later. A differing value is saved
                ' and the active flag is set back to "1", which undoes an earlier disableLicense.
                If (DateTime.Compare(dateLimit, serverDate) <> 0) Then
                    'Update registry if needed
                    dateLimit = serverDate
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_date_limit", serverDate.ToString("yyyy-MM-dd"))
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content_active", "1")
                End If

                ' The default "0" makes a missing active flag count as disabled.
                If (String.Compare(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content_active", "0"), "1") = 0) Then
                    Dim currentDate As Date = Date.Today

                    'Compare Today's date with limit
                    Dim compareResult As Integer = DateTime.Compare(currentDate, dateLimit)
                    ' Strictly before the limit: on the limit date itself the result is 0, so the
                    ' license is treated as expired.
                    If (compareResult < 0) Then
                        'Today's date is lower than limit
                        If (String.Compare(dao.getServerDate, "nocon") <> 0) Then
                            'Have connection
                            Dim curDateOnline As Date
                            ' getServerDate is called again here; the first call only tested for
                            ' the "nocon" marker.
                            Try
                                curDateOnline = Date.ParseExact(dao.getServerDate, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                            Catch ex As FormatException
                                ' Server text that is not yyyy-MM-dd falls back to the local date,
                                ' which already passed the check above.
                                curDateOnline = Date.Today
                            End Try
                            Dim compareTodayWithEmbedded As Integer = DateTime.Compare(curDateOnline, dateLimit)
                            ' The server date guards against a wrong local clock: a local date
                            ' before the limit with a server date on or after it still expires the
                            ' license.
                            If (compareTodayWithEmbedded < 0) Then
                                ' Rewritten on each successful run, which keeps this install on
                                ' the MAC fingerprint.
                                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content_licensor_version", Me.licensorVersion.ToString)
                                form.returnLicenseStatus(True)
                                ' Only this online path passes the license number to the form.
                                Me.form.returnLicenseNumber(Me.currentLicense)
                            Else
                                MsgBox("La licencia ha caducado", MsgBoxStyle.Information, "Zalvara")
                                form.returnLicenseStatus(False)
                                Me.disableLicense(appId)
                            End If
                        Else
                            'Dont have connection, let it run
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content_licensor_version", Me.licensorVersion.ToString)
                            ' With no connection, only the local clock decides, and the license
                            ' number is not sent to the form.
                            form.returnLicenseStatus(True)
                        End If
                    Else
                        'Today's date is higher than limit, app expired
                        MsgBox("La licencia ha caducado")
                        form.returnLicenseStatus(False)
                        ' With the flag now "0", later runs stop at the active check until a
                        ' differing server limit turns it back on.
                        Me.disableLicense(appId)
                    End If
                Else
                    'License is disabled by readings
                    form.returnLicenseStatus(False)
                End If
            Else
                'License is empty
                form.returnLicenseStatus(False)
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Only the active flag changes; the content, limit and version stay in place.
    ''' </summary>
    Public Sub disableLicense(appId As String)
        Try
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content_active", "0")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the raw stored limit, or Nothing if it is missing or the read fails.
    ''' </summary>
    Public Function checkTimeLimit(appId As String) As String
        Try
            Dim localDateLimit As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license",
                                                                     appId + "_license_date_limit", Nothing)
            Return localDateLimit
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Sends the stored serial and the fingerprint in the stored format, and returns the server's
    ''' answer; on any exception it returns False, the Boolean default. Local registry values are
    ''' not changed.
    ''' </summary>
    Public Function requestDisableLicense(appId As String) As Boolean
        Try
            Dim fprint As String = ""
            If (My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license",
                                              appId + "_license_content_licensor_version", Nothing) Is Nothing) Then
                fprint = Me.getFingerPrint()
            Else
                fprint = Me.getFingerPrintMK2()
            End If

            Dim serial As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + appId + "_license", appId + "_license_content", Nothing)

            Return dao.requestDisableLicense(serial, fprint)
        Catch ex As Exception

        End Try
    End Function
End Class
