' Lets the user enter a target mass for the active SolidWorks model in kilograms, grams or pounds
' and turns it into a density on the model. On load the form reads the document's unit preferences
' to pick a radio button and fills N_Masa with the current mass. The radio handlers then convert
' the shown number between units, rewrite preferences 259 and 260, and track the last unit in the
' shared unidades string. Accept divides the entered mass by the shared Volume, writes the result
' as double preference 7 and calls ToolsMassProps.
Imports SolidWorks.Interop.sldworks
Imports SolidWorks.Interop.swconst
Public Class F_Asignar_masa
    ''' <summary>
    ''' Stays True until the Load handler finishes. While it is True the three CheckedChanged
    ''' handlers return at once, so radio buttons set in code neither rescale N_Masa nor write
    ''' preferences.
    ''' </summary>
    Public load_form As Boolean = True
    Private Sub B_aceptar_masa_Click(sender As Object, e As EventArgs) Handles B_aceptar_masa.Click
        'se requiere el envio de las propiedades volumen y unidades de masa
        masa = Convert.ToDouble(N_Masa.Value)
        Try
            swMass = swmodel.Extension.CreateMassProperty
            swMass.UseSystemUnits = True
            Try
                swMass.UserAssigned = False
            Catch ex As Exception
            End Try
            Dim val As Double
            Dim refresh As Boolean = False
            ' Preference 263 is set to 4 before the unit branch; this is the same preference the
            ' load handler's first Select reads.
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(263, 0, 4)
            ' A checked radio button wins: its routine does the whole job, and Exit Sub skips the
            ' rebuild and density write below. The Select on unidades runs only when no button is
            ' checked.
            If B_kg.Checked = True Then
                unidades = "KILOS"
                KILOS()
                Exit Sub
            ElseIf B_GR.Checked = True Then
                unidades = "GRAMOS"
                GRAMOS()
                Exit Sub
            ElseIf b_libras.Checked = True Then
                unidades = "LIBRAS"
                LIBRAS()
                Exit Sub
            Else
                Select Case unidades
                    Case "KILOS"
                        boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 3)
                        boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 6)
                        swMass.UseSystemUnits = False
                        Density = masa / Volume
                    Case "GRAMOS"
                        Density = masa / Volume
                    Case "LIBRAS"
                        boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 4)
                        boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 9)
                End Select
            End If
            swmodel.ForceRebuild3(True)
            boolOK = swmodel.SetUserPreferenceDoubleValue(7, Density)
            val = swmodel.GetUserPreferenceDoubleValue(7)

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub F_Asignar_masa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The active document is re-read each time the form opens, so the check below can
            ' detect that the user switched models.
            swmodel = swApp.ActiveDoc
        Catch ex As Exception
        End Try
        Try
            ' If the active model is not the one the command started on, the user is told and load
            ' stops. load_form stays True, so the radio handlers stay inert.
            If swmodel_inicial.GetPathName <> swmodel.GetPathName Then
                respuesta = swApp.SendMsgToUser2("El modelo activo es distinto del inicial, vuelva a ejecutar la función!", swMessageBoxIcon_e.swMbInformation, swMessageBoxBtn_e.swMbOk)
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        load_form = True
        Dim opcion As Double
        Try
            Debug.Print(Mass)
            Dim Unit As Double
            ' Preselects a button from preference 263. The second Select below can override that
            ' choice.
            Select Case swmodel.Extension.GetUserPreferenceInteger(263, 0)
                Case 1
                Case 4
                    Unit = swmodel.Extension.GetUserPreferenceInteger(259, opcion)
                Case 3
                    b_libras.Checked = True
                Case 2
                    B_kg.Checked = True
                Case 5
                    B_GR.Checked = True
            End Select
            ' Preference 259 decides the final button and unidades. Values 1 and 3, and any
            ' unknown value, fall back to kilos.
            Unit = swmodel.Extension.GetUserPreferenceInteger(259, opcion)
            Select Case Unit
                Case 1
                    B_kg.Checked = True
                    unidades = "KILOS"
                Case 2
                    B_GR.Checked = True
                    unidades = "GRAMOS"
                Case 3
                    B_kg.Checked = True
                    unidades = "KILOS"
                ' For value 4 the mass is read with UseSystemUnits False and load ends here.
                ' load_form is cleared here because the common tail below is skipped.
                Case 4
                    b_libras.Checked = True
                    unidades = "LIBRAS"
                    swMass = swmodel.Extension.CreateMassProperty
                    swMass.UseSystemUnits = False
                    Mass = swMass.Mass
                    N_Masa.Value = Mass
                    load_form = False
                    Exit Sub
                Case Else
                    B_kg.Checked = True
                    unidades = "KILOS"
            End Select
            swMass = swmodel.Extension.CreateMassProperty
            ' Only grams reads the mass in document units; every other unit reads it in system
            ' units.
            If unidades = "GRAMOS" Then swMass.UseSystemUnits = False
            Mass = swMass.Mass
            N_Masa.Value = Mass
        Catch ex As Exception
            MsgBox(ex.Message)
            load_form = False
        End Try
        ' The flag is cleared only after every programmatic Checked change, so later user clicks
        ' run the conversion handlers.
        load_form = False
    End Sub

    Private Sub B_GR_CheckedChanged(sender As Object, e As EventArgs) Handles B_GR.CheckedChanged
        If load_form = True Then Exit Sub
        Try
            ' Writes the preference pair first, then rescales the shown value from the previous
            ' unit. For example, 2.5 kilos becomes 2500, and 1 pound becomes 1 / 2.20462 * 1000 ≈
            ' 453.6.
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 2)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 4)
            Select Case unidades
                Case "KILOS"
                    N_Masa.Value = N_Masa.Value * 1000
                Case "GRAMOS"
                Case "LIBRAS"
                    N_Masa.Value = Convert.ToDouble(N_Masa.Value) / 2.20462 * 1000
            End Select
            ' The next toggle's conversion depends on this record of the current unit.
            unidades = "GRAMOS"
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub
    Private Sub B_kg_CheckedChanged(sender As Object, e As EventArgs) Handles B_kg.CheckedChanged
        If load_form = True Then Exit Sub
        Try
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 3)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 6)

            ' For example, 1500 grams shows as 1.5, and 11.0231 pounds shows as 11.0231 / 2.20462
            ' = 5.0.
            Select Case unidades
                Case "KILOS"
                Case "GRAMOS"
                    N_Masa.Value = N_Masa.Value / 1000
                Case "LIBRAS"
                    N_Masa.Value = Convert.ToDouble(N_Masa.Value) / 2.20462
            End Select
            unidades = "KILOS"
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    Private Sub b_libras_CheckedChanged(sender As Object, e As EventArgs) Handles b_libras.CheckedChanged
        If load_form = True Then Exit Sub
        Try
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 4)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 9)
            ' For example, 2 kilos becomes 4.40924, and 500 grams becomes 500 * 2.20462 / 1000 =
            ' 1.10231.
            Select Case unidades
                Case "KILOS"
                    N_Masa.Value = Convert.ToDouble(N_Masa.Value) * 2.20462
                Case "GRAMOS"
                    N_Masa.Value = Convert.ToDouble(N_Masa.Value) * 2.20462 / 1000
                Case "LIBRAS"
            End Select
            unidades = "LIBRAS"
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Takes N_Masa as kilograms unchanged, so the density is masa / Volume. It writes that density
    ''' as preference 7, then calls ToolsMassProps.
    ''' </summary>
    Sub KILOS()
        Try
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 3)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 6)
            Dim swMass As SolidWorks.Interop.sldworks.MassProperty = swmodel.Extension.CreateMassProperty
            swMass.UseSystemUnits = True
            masa = Convert.ToDouble(N_Masa.Value)
            Density = masa / Volume
            boolOK = swmodel.SetUserPreferenceDoubleValue(7, Density)
            swmodel.ToolsMassProps()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Converts grams to kilograms before dividing: 1500 g gives masa 1.5 and density 1.5 / Volume.
    ''' Unlike KILOS, the unit preferences are written after the density.
    ''' </summary>
    Sub GRAMOS()
        Try
            Dim swMass As SolidWorks.Interop.sldworks.MassProperty = swmodel.Extension.CreateMassProperty
            swMass.UseSystemUnits = True
            Mass = swMass.Mass
            masa = Convert.ToDouble(N_Masa.Value / 1000)
            Density = masa / Volume
            boolOK = swmodel.SetUserPreferenceDoubleValue(7, Density)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 2)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(260, 0, 4)
            swmodel.ToolsMassProps()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Converts pounds to kilograms first: 11.0231 lb gives masa 5.0 and density 5.0 / Volume.
    ''' </summary>
    Sub LIBRAS()
        Try
            Dim swMass As SolidWorks.Interop.sldworks.MassProperty = swmodel.Extension.CreateMassProperty
            swMass.UseSystemUnits = False
            masa = Convert.ToDouble(N_Masa.Value) / 2.20462
            Density = masa / Volume
            boolOK = swmodel.SetUserPreferenceDoubleValue(7, Density)
            boolstatus = swmodel.Extension.SetUserPreferenceInteger(259, 0, 4)
            swmodel.ToolsMassProps()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub B_cancelar_masa_Click(sender As Object, e As EventArgs) Handles B_cancelar_masa.Click
        Try
            ' Disposes and clears the shared form reference before finalizing and closing this
            ' instance; any error is shown in a message box.
            form_asignar_masa.Dispose()
            form_asignar_masa = Nothing
            Me.Finalize()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
End Class
