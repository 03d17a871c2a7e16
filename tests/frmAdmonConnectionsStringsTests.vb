''' <summary>
''' Tests the connection-strings admin form by showing it, filling its user and password boxes,
''' clicking toolbar buttons, and reading both the message box each click raises and the grid's
''' bound DataSet. xUnit builds a new instance for each test. So the constructor shows a fresh form,
''' and Dispose closes it and writes the connections file back from the bytes captured at
''' construction. This keeps a test that saves from affecting the next one. The save test also hosts
''' the stub service in this process and queries it through the generated client.
''' </summary>
Public Class frmAdmonConnectionsStringsTests
    Implements IDisposable

    Private ReadOnly fileName As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ConnectionsStrings.xml")
    ''' <summary>
    ''' The file is read when the instance is built, before any test edits it, so Dispose can
    ''' restore exactly this content.
    ''' </summary>
    Private ReadOnly sample As Byte() = IO.File.ReadAllBytes(fileName)
    Private ReadOnly form As AdmonConnectionStrings.frmAdmonConnectionsStrings

    Public Sub New()
        ' As the program's start does (My/Application.Designer.vb).
        WindowsFormsSynchronizationContext.AutoInstall = False
        form = New AdmonConnectionStrings.frmAdmonConnectionsStrings
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        IO.File.WriteAllBytes(fileName, sample)
    End Sub

    ' Clicks a toolbar button and answers the message box it shows: "caption: text", or Nothing.
    Private Function Click(ByVal button As String) As String
        Dim answer As String = Nothing
        ' This is a Windows Forms timer, so Tick runs on this thread while the modal box pumps
        ' messages; PerformClick only returns once the box is closed.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Any open form other than the one under test is taken as the
                                   ' message box; if none has appeared yet, the tick returns and
                                   ' tries again 50 ms later.
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form)
                                   If box Is Nothing Then Return
                                   timer.Stop()
                                   ' The text comes from the box's non-public msgbox_text field by
                                   ' reflection, joined to the caption, e.g. "Información: No hay
                                   ' cambios para guardar".
                                   answer = box.Text & ": " & box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                   box.Close()
                               End Sub
        timer.Start()
        ' If the click shows no box, this returns at once and answer stays Nothing, as the close
        ' test expects.
        CType(form.Controls("ToolStrip"), ToolStrip).Items(button).PerformClick()
        timer.Dispose()
        Return answer
    End Function

    Private Function Read(ByVal password As String) As String
        form.Controls("edUserName").Text = "admin"
        form.Controls("edPassword").Text = password
        Return Click("btnOpen")
    End Function

    Private ReadOnly Property Table As DataTable
        Get
            Return CType(CType(form.Controls("dgvConnectionsStrings"), DataGridView).DataSource, DataSet).Tables(0)
        End Get
    End Property

    ''' <summary>
    ''' Flattens each row to "server|module|connection string" so tests compare whole rows as plain
    ''' strings.
    ''' </summary>
    Private Function Rows() As String()
        Return Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub ReadFillsEveryServerAndModuleDecrypted()
        Assert.Equal("Información: Archivo leido correctamente", Read("Admon2026"))
        Assert.Equal(New String() {
            "SRVPRODUCCION|Ventas|Data Source=localhost;Initial Catalog=Ventas;User ID=ventas;Password=v3nt4s",
            "SRVPRODUCCION|Compras|Data Source=localhost;Initial Catalog=Compras;User ID=compras;Password=c0mpr4s",
            "SRVPRODUCCION|Nomina|Data Source=localhost;Initial Catalog=Nomina;User ID=nomina;Password=n0m1n4",
            "SRVPRUEBAS|Ventas|Data Source=localhost;Initial Catalog=VentasPruebas;User ID=pruebas;Password=pru3b4s",
            "SRVPRUEBAS|Inventario|Data Source=localhost;Initial Catalog=InventarioPruebas;User ID=pruebas;Password=pru3b4s"}, Rows())
    End Sub

    <Fact>
    Public Sub WrongPasswordShowsErrorEmptiesGridAndRefusesSave()
        ' A good read comes first so the grid has rows; the wrong-case password must then empty it
        ' and make Save refuse.
        Read("Admon2026")
        Assert.Equal("Error al abrir el archivo de configuración: Usuario o clave incorrectos", Read("admon2026"))
        Assert.Equal(0, Table.Rows.Count)
        Assert.Equal("Información: Debe leer el archivo primero", Click("btnSave"))
    End Sub

    <Fact>
    Public Sub SaveWithoutEditsHasNothingToSave()
        Read("Admon2026")
        Assert.Equal("Información: No hay cambios para guardar", Click("btnSave"))
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Assert.Null(Click("btnClose"))
        Assert.True(form.IsDisposed)
    End Sub

    ''' <summary>
    ''' Row 0 is SRVPRODUCCION/Ventas in read order, so this updates an existing module and adds a
    ''' server absent from the file.
    ''' </summary>
    Private Sub EditAndAddRows()
        Read("Admon2026")
        Table.Rows(0)("ConnectionString") = "Data Source=nuevo;Initial Catalog=Ventas"
        Table.Rows.Add("SRVNUEVO", "Reportes", "Data Source=reportes")
    End Sub

    <Fact>
    Public Sub SaveWritesTheFileAndResetsTheServiceCache()
        ' Hosts the stub at the address in the program's config, which the client below uses;
        ' Using closes the host before the re-read.
        Using host = Teltanex.CryptoServer.ConnectionsStringsService.Start("admin", "Admon2026")
            Dim client As New AdmonConnectionStrings.svcConnectionsStrings.ConnectionsStringsClient
            ' This call caches the old string in the service, so getting the new one after saving
            ' shows the save reset that cache.
            Assert.Equal("Data Source=localhost;Initial Catalog=Ventas;User ID=ventas;Password=v3nt4s", client.GetConnectionString("SRVPRODUCCION", "Ventas"))
            EditAndAddRows()
            Assert.Equal("Información: Se guardaron los cambios con éxito", Click("btnSave"))
            Assert.Equal("Data Source=nuevo;Initial Catalog=Ventas", client.GetConnectionString("SRVPRODUCCION", "Ventas"))
            Assert.Equal("Data Source=reportes", client.GetConnectionString("SRVNUEVO", "Reportes"))
        End Using
        ' With the host closed, this read decrypts the file directly, checking the save reached
        ' disk.
        Read("Admon2026")
        Assert.Contains("SRVPRODUCCION|Ventas|Data Source=nuevo;Initial Catalog=Ventas", Rows())
        Assert.Contains("SRVNUEVO|Reportes|Data Source=reportes", Rows())
    End Sub

    <Fact>
    Public Sub SaveWithServiceDownShowsTheError()
        ' No host runs here, so the save cannot reach the service; only the caption prefix and
        ' non-empty detail are checked.
        EditAndAddRows()
        Dim answer As String = Click("btnSave")
        Assert.StartsWith("Se presento un error inesperado al guardar los cambios.: ", answer)
        Assert.True(answer.Length > "Se presento un error inesperado al guardar los cambios.: ".Length)
    End Sub

End Class
