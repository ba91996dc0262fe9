Imports System.IO
Imports Xunit
Imports Zalvara
Imports TelneVel

Namespace Sql
    ' The IXDAZA configurator against the SQL Server stand-in with the rows of data/Sql/ixdaza.sql. The form is
    ' created as the pane's B_CONFIGURADOR_IXDAZA creates it, with its server setting pointed at the stand-in.
    Public Class IxdazaTests
        Implements IDisposable

        ''' <summary>
        ''' Created from its type name, found in the assembly that holds Soldafen; passing True to
        ''' CreateInstance also allows a non-public constructor.
        ''' </summary>
        Private ReadOnly f As Form

        Public Sub New()
            ' The rows are loaded before the form exists, because showing it fills the combos and
            ' the next offer code from them.
            LoadRows("IXDAZA", "ixdaza.sql")
            ' A fresh SldWorks is assigned to the shared swapp2 before the form is created.
            swapp2 = New SolidWorks.Interop.sldworks.SldWorks()
            f = CType(Activator.CreateInstance(GetType(Soldafen).Assembly.GetType("Zalvara.F_Configurador_Ixdaza"), True), Form)
            ' The server setting is redirected before Show, so the form's Load already queries the
            ' loaded rows.
            PointAtStandIn(f)
            f.Show()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            f.Close()
        End Sub

        Private Function Combo(name As String) As ComboBox
            Return Ctl(Of ComboBox)(f, name)
        End Function

        <Fact>
        Public Sub ConnectListsDatabasesAndTablesAndShowsATable()
            ' The connect click lists the databases, which must include IXDAZA.
            Ctl(Of Control)(f, "cmbServidores").Text = Server
            Ctl(Of TextBox)(f, "T_user_name").Text = User
            Ctl(Of TextBox)(f, "T_password").Text = Password
            Ctl(Of Button)(f, "B_Conectar").PerformClick()
            Assert.Contains("IXDAZA", Items(Combo("listaBasesDatos")))
            ' Selecting a table fills the grid through a BindingSource, whose DataTable rows are
            ' checked in order.
            Combo("Lista_Tablas").SelectedItem = "A04_MARCOS"
            Dim t = CType(CType(Ctl(Of DataGridView)(f, "DataGridView1").DataSource, BindingSource).DataSource, DataTable)
            Assert.Equal({"MC1", "MC2"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Codigo"))).ToArray())
        End Sub

        <Fact>
        Public Sub LoadFillsTheCombosTheLibraryAndTheNextOfferCode()
            Assert.Equal({"CONG", "CONS", "GC"}, Items(Combo("C_TIPO_TEMPERATURA")))
            Assert.Equal({"M1-50H", "M1-50V", "M2-50H"}, Items(Combo("C_MOTOR")))
            Assert.Equal({"RAPIDA", "SECCIONAL"}, Items(Combo("C_FAMILIA")))
            ' GetField reads a private field of the form: the library path that Load sets.
            Assert.Equal("/tmp/zalvara-ixdaza/", GetField(f, "ruta_biblioteca"))
            ' Offers 9 and 10: the next code follows the highest id, not the last in text order ("9").
            Assert.Equal("I000011", Ctl(Of TextBox)(f, "T_CODIGO").Text)
        End Sub

        <Fact>
        Public Sub SizingFollowsTheRangeTables()
            ' A 2000 x 3000 door at 5 degrees selects CONS, thickness 90, frame B90, weight 137,
            ' motor MOT-L / M2-50H and drum ffnl08 from the range tables.
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = 2000
            Ctl(Of NumericUpDown)(f, "N_Alto").Value = 3000
            Ctl(Of NumericUpDown)(f, "N_TEMPERATURA").Value = 5
            Assert.Equal("CONS", Combo("C_TIPO_TEMPERATURA").Text)
            Assert.Equal("90", Combo("C_ESPESOR").Text)
            Assert.Equal("B90", Combo("C_BASTIDOR").Text)
            Assert.Equal("137", Ctl(Of TextBox)(f, "T_PESO").Text)
            Assert.Equal("MOT-L", Ctl(Of TextBox)(f, "T_MOTOR").Text)
            Assert.Equal("M2-50H", Combo("C_MOTOR").Text)
            Assert.Equal("ffnl08", Combo("C_TAMBOR").Text)
            ' A size no thickness row covers leaves no thickness, frame, weight or motor of the size before.
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = 3500
            ' Weight reads "0" rather than blank, while the other four fields clear.
            Assert.Equal({"", "", "0", "", ""}, {Combo("C_ESPESOR").Text, Combo("C_BASTIDOR").Text, Ctl(Of TextBox)(f, "T_PESO").Text, Ctl(Of TextBox)(f, "T_MOTOR").Text, Combo("C_MOTOR").Text})
        End Sub

        <Fact>
        Public Sub GenerarWritesTheDesignTableAndPacksTheOffer()
            Const root As String = "/tmp/zalvara-ixdaza"
            ' The library is rebuilt on each run from the data folder, so only the RAPIDA/090
            ' files that this size selects are present.
            If Directory.Exists(root) Then Directory.Delete(root, True)
            Dim libDir = Path.Combine(root, "RAPIDA", "090")
            Directory.CreateDirectory(libDir)
            For Each src In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "Sql", "IXDAZA", "RAPIDA", "090"))
                File.Copy(src, Path.Combine(libDir, Path.GetFileName(src)))
            Next
            ' The same size and temperature as the sizing test give thickness 90, which leads to
            ' the library folder 090.
            Combo("C_FAMILIA").SelectedItem = "RAPIDA"
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = 2000
            Ctl(Of NumericUpDown)(f, "N_Alto").Value = 3000
            Ctl(Of NumericUpDown)(f, "N_TEMPERATURA").Value = 5
            Combo("C_PEDIDO").Text = "P11"
            Using w As New Common.MessageBoxWatcher()
                Ctl(Of Button)(f, "B_GENERAR").PerformClick()
                ' Any message box shown during generation would fail the test.
                Assert.Empty(w.Texts)
            End Using
            Dim cad = Path.Combine(root, "PROYECTOS", "I000011", "CAD")
            ' The ordinal sort makes the comparison independent of the order GetFiles returns.
            Assert.Equal({"I000011-LAMA.SLDPRT", "I000011-RAPIDA.SLDASM"}, Directory.GetFiles(cad).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
            Dim text = File.ReadAllLines(Path.Combine(cad, "I000011-RAPIDA.SLDASM"))
            ' The design table cells hold the height 3000 in B8, the width 2000 in B9, the
            ' thickness 90 in B10 and the order P11 in B24.
            Assert.Contains("cell B8=3000", text)
            Assert.Contains("cell B9=2000", text)
            Assert.Contains("cell B10=90", text)
            Assert.Contains("cell B14=2000", text) ' the inlay light's height and width (the form's defaults)
            Assert.Contains("cell B20=800", text)
            Assert.Contains("cell B24=P11", text)
            Assert.Contains("component I000011-LAMA.SLDPRT|090", text)
        End Sub

        <Theory>
        <InlineData(-5, 2000, 3000, "CONS", "90")>
        <InlineData(-6, 2000, 3000, "CONG", "120")>
        <InlineData(5, 2000, 4500, "CONS", "100")>
        Public Sub TemperatureAndSizePickTheCodeAndThickness(temp As Integer, ancho As Integer, alto As Integer, code As String, thickness As String)
            ' The size is set before the temperature, so the last change sees the final size: -5
            ' gives CONS/90, -6 gives CONG/120, and a 4500 height at 5 degrees gives CONS/100.
            Ctl(Of NumericUpDown)(f, "N_Ancho").Value = ancho
            Ctl(Of NumericUpDown)(f, "N_Alto").Value = alto
            Ctl(Of NumericUpDown)(f, "N_TEMPERATURA").Value = temp
            Assert.Equal(code, Combo("C_TIPO_TEMPERATURA").Text)
            Assert.Equal(thickness, Combo("C_ESPESOR").Text)
        End Sub
    End Class
End Namespace
