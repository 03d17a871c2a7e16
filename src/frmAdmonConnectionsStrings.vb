' Edits the connection strings that clsConnectionsStrings reads and writes with the given user
' name and password, shown by server and module in a grid. Open fills the grid's table from the
' object's XML and keeps that object in cs. Save requires a prior successful open. It writes back
' only the edited rows and then asks the connections-strings service to reset its cache.
Imports Teltanex.CryptoServer.clsConnectionsStrings

Public Class frmAdmonConnectionsStrings

    ''' <summary>
    ''' Stays Nothing until an open succeeds, and goes back to Nothing when an open fails, so Save
    ''' cannot write through a half-loaded object.
    ''' </summary>
    Private cs As Teltanex.CryptoServer.clsConnectionsStrings

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Inicializar el objeto
        cs = Nothing

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Try
            ' Limpiar el datatable
            dtConnectionsStrings.Rows.Clear()
            'Instanciar la clase clsConnectionsStrings para acceder a la lectura de las cadenas de conexión
            cs = New Teltanex.CryptoServer.clsConnectionsStrings(edUserName.Text, edPassword.Text)
            Dim xmlConn As Xml.XmlDocument
            xmlConn = cs.ConnXml
            Dim nodo As Xml.XmlElement
            nodo = xmlConn.DocumentElement
            Dim nd As Xml.XmlNode
            Dim nd2 As Xml.XmlNode
            ' Root children are servers and their children are modules, with CrypSP skipped. For
            ' example, root > ServerA > ModX adds the row (ServerA, ModX, its connection string).
            For Each nd In nodo
                If nd.Name <> "CrypSP" Then
                    For Each nd2 In nd
                        dtConnectionsStrings.Rows.Add(New Object() {nd.Name, nd2.Name, cs.getConnectionString(nd.Name, nd2.Name)})
                    Next nd2
                End If
            Next nd
            ' Marks the loaded rows as unchanged, so GetChanges on save returns only the user's
            ' edits.
            dsConnectionsStrings.AcceptChanges()
            MessageBox.Show("Archivo leido correctamente", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            cs = Nothing
            MessageBox.Show(ex.Message, "Error al abrir el archivo de configuración", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim bExito As Boolean = False
        Dim ds As DataSet
        Dim msg As String = ""
        If Not (cs Is Nothing) Then
            ' Commits any cell still being edited into the dataset, so HasChanges sees the last
            ' edit.
            Me.Validate()
            dgvConnectionsStrings.EndEdit()
            If dsConnectionsStrings.HasChanges Then
                ds = dsConnectionsStrings.GetChanges
                Try
                    ' Stops at the first row that returns False, leaving later rows unsaved.
                    For Each dr As DataRow In ds.Tables(0).Rows
                        bExito = cs.modConnectionString(dr.Item("Server"), dr.Item("Module"), dr.Item("ConnectionString"))
                        If (Not (bExito)) Then Exit For
                    Next
                    Dim xService As New svcConnectionsStrings.ConnectionsStringsClient
                    Try
                        xService.CacheReset()
                        xService.Close()
                    Catch
                        ' Abort rather than Close on failure, then rethrow so the outer Catch
                        ' reports the error.
                        xService.Abort()
                        Throw
                    End Try
                Catch ex As Exception
                    bExito = False
                    ' msg is only set here, so a plain False result shows an empty message.
                    msg = ex.Message
                End Try
                If bExito Then
                    MessageBox.Show("Se guardaron los cambios con éxito", "Información", MessageBoxButtons.OK)
                Else
                    MessageBox.Show(msg, "Se presento un error inesperado al guardar los cambios.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("No hay cambios para guardar", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("Debe leer el archivo primero", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

End Class
