Imports MdlGeneralesEX.WSEDIV2ControlEJB

''' <summary>The list of a document's attached files: stored ones and local files added to send with it.</summary>
Public Class ucArchivos
    Inherits UserControl

    Public lstArchivos As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Public btnAgregar As New Button With {.Text = "Agregar", .Dock = DockStyle.Top}

    Public Sub New()
        lstArchivos.Columns.Add("Archivo", 200)
        lstArchivos.Columns.Add("Descripción", 260)
        Controls.AddRange({lstArchivos, btnAgregar})
        AddHandler btnAgregar.Click, AddressOf Agregar
    End Sub

    Private Sub Agregar(ByVal sender As Object, ByVal e As EventArgs)
        Using dlg As New OpenFileDialog With {.Multiselect = True}
            If dlg.ShowDialog() = DialogResult.OK Then
                For Each ruta In dlg.FileNames
                    AgregarArchivo(ruta)
                Next
            End If
        End Using
    End Sub

    ''' <summary>Lists a local file to be sent with the document.</summary>
    Public Sub AgregarArchivo(ByVal ruta As String)
        lstArchivos.Items.Add(New ListViewItem({IO.Path.GetFileName(ruta), ruta}) With {.Tag = ruta})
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
        For Each a In If(archivos, New ClsArchivo() {})
            lstArchivos.Items.Add(New ListViewItem({a.nombre, a.descripcion}) With {.Tag = a.descripcion})
        Next
    End Sub

    ''' <summary>Only viewing: no more files can be added.</summary>
    Public Sub paraVisualizar()
        btnAgregar.Enabled = False
    End Sub
End Class
