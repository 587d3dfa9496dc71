Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The list of a document's attached files: stored ones and local files added to send with it.</summary>
Public Class ucArchivos
    Inherits UserControl

    Public lstArchivos As New ListView
    Public btnAgregar As New Button

    Public Sub New()
        lstArchivos.Dock = DockStyle.Fill
        lstArchivos.View = View.Details
        lstArchivos.FullRowSelect = True
        btnAgregar.Text = "Agregar"
        btnAgregar.Dock = DockStyle.Top
        lstArchivos.Columns.Add("Archivo", 200)
        lstArchivos.Columns.Add("Descripción", 260)
        Controls.AddRange(New Control() {lstArchivos, btnAgregar})
        AddHandler btnAgregar.Click, AddressOf Agregar
    End Sub

    Private Sub Agregar(ByVal sender As Object, ByVal e As EventArgs)
        Using lobjDialogo As New OpenFileDialog
            lobjDialogo.Multiselect = True
            If lobjDialogo.ShowDialog() = DialogResult.OK Then
                For Each strRuta As String In lobjDialogo.FileNames
                    AgregarArchivo(strRuta)
                Next
            End If
        End Using
    End Sub

    ''' <summary>Lists a local file to be sent with the document.</summary>
    Public Sub AgregarArchivo(ByVal ruta As String)
        Dim lobjElemento As New ListViewItem(New String() {IO.Path.GetFileName(ruta), ruta})
        lobjElemento.Tag = ruta
        lstArchivos.Items.Add(lobjElemento)
    End Sub

    Public Function Cuantos() As Integer
        Return lstArchivos.Items.Count
    End Function

    ''' <summary>The local path of an added file, or the stored description of a stored one.</summary>
    Public Function Descripcion(ByVal i As Integer) As String
        Return CStr(lstArchivos.Items(i).Tag)
    End Function

    ''' <summary>Replaces the list with the document's stored files.</summary>
    Public Sub agregarArchivos(ByVal archivos As ClsArchivo())
        lstArchivos.Items.Clear()
        If archivos Is Nothing Then Return
        For Each lobjArchivo As ClsArchivo In archivos
            Dim lobjElemento As New ListViewItem(New String() {lobjArchivo.nombre, lobjArchivo.descripcion})
            lobjElemento.Tag = lobjArchivo.descripcion
            lstArchivos.Items.Add(lobjElemento)
        Next
    End Sub

    ''' <summary>Only viewing: no more files can be added.</summary>
    Public Sub paraVisualizar()
        btnAgregar.Enabled = False
    End Sub
End Class
