Imports System.Reflection
Imports Xunit
Imports SolidWorks.Interop.sldworks
Imports TelneVel
Imports Zalvara

Namespace Sql
    ' The configurators' launchers on the task pane as SwAddin creates it, behind the licence gate (the pane as its
    ' returnLicenseStatus(True) leaves it), against the SQL Server stand-in.
    Public Class PaneLaunchTests
        Implements IDisposable

        Private ReadOnly addin As New SwAddin()
        Private ReadOnly pane As SWTaskpaneHost_ZalvaRa

        Public Sub New()
            addin.ConnectToSW(New SldWorks(), 1)
            pane = CType(OBJETO_ADDIN, SWTaskpaneHost_ZalvaRa)
            pane.returnLicenseStatus(True)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Close() : Next
            addin.DisconnectFromSW()
        End Sub

        Private Sub Pulsar(boton As String)
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pane.Controls.Find(boton, True)(0), {EventArgs.Empty})
        End Sub

        <Fact>
        Public Sub TheSoldafenButtonShowsTheConfiguratorWithItsLists()
            LoadRows("SOLDAFEN", "soldafen.sql")
            If Soldafen.form_Configurador_Soldafen Is Nothing OrElse Soldafen.form_Configurador_Soldafen.IsDisposed Then Soldafen.form_Configurador_Soldafen = New F_Configurador_soldafen
            PointAtStandIn(Soldafen.form_Configurador_Soldafen)
            Pulsar("B_CONFIGURADOR_SOLDAFEN")
            Assert.True(Soldafen.form_Configurador_Soldafen.Visible)
            Assert.Equal({"BATIENTE", "CORREDERA"}, Items(Ctl(Of ComboBox)(Soldafen.form_Configurador_Soldafen, "C_TIPO_KV")))
        End Sub

        <Fact>
        Public Sub TheIxdazaButtonOpensTheConfigurator()
            Pulsar("B_CONFIGURADOR_IXDAZA")
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(f) f.GetType().Name = "F_Configurador_Ixdaza" AndAlso f.Visible)
        End Sub
    End Class
End Namespace
