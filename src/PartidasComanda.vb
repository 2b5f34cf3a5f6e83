' Windows form that creates, views, browses and deletes order lines. Each line is kept as its own
' eight-line text file in the application folder, named from a prefix plus the zero-padded table
' and line numbers. Saving copies the panel controls into the form's fields and writes the fields
' out. Every load path first sets the table and line fields, then reads the file into the fields
' and pushes them back to the controls. Dish prices and descriptions come from the Platillos_
' auxiliary table through LeePlatillo, the table list from Mesas_, and a cached key array serves
' the next-record button.
Imports System.IO
Public Class PartidasComanda
    ''' <summary>
    ''' Key of the current record: table and line, each padded to four digits and joined by an
    ''' underscore, e.g. 0003_0012.
    ''' </summary>
    Dim Llave As String
    Dim mesa As String
    Dim numeroPartida As String
    Dim platillo As String
    Dim cantidad As Integer
    Dim PrecioUnitario As Single
    Dim fecha As String
    Dim hora As String
    Dim observaciones As String
    Dim archFolios As String
    ''' <summary>
    ''' Table handed in by Inicia; when not empty, Load selects it in the table list.
    ''' </summary>
    Dim mesaCom As String = ""
    ''' <summary>
    ''' Folder plus file prefix; a key and .txt are appended to it to name a record file, while ruta
    ''' keeps the bare folder.
    ''' </summary>
    Dim path As String = ""
    Dim ruta As String = ""
    Dim prefijo As String = ""
    Dim nLlaves As Integer = 0
    ''' <summary>
    ''' Prefixed record keys filled by cargarArregloLlaves for the next-record button, together with
    ''' nLlaves and llavesCargadas; saving or deleting sets llavesCargadas to False so the next use
    ''' rescans.
    ''' </summary>
    Dim Llaves(500) As String
    Dim llavesCargadas As Boolean = False
    Dim OpenFileDialog1 As New OpenFileDialog
    Dim tablaAuxiliarMesas As String
    Dim tablaAuxiliarPlatillos As String

    Private Sub PartidasComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tablaAuxiliarPlatillos = "Platillos_"
        tablaAuxiliarMesas = "Mesas_"
        path = Application.StartupPath & "\"
        ruta = path
        prefijo = "ComandasPartida_"
        path = path & prefijo
        ' Index 0 of the dish, line and table lists is a blank entry, so selecting index 0 clears
        ' them; the quantity list starts at 0 instead.
        ComboBox2.Items.Add("")
        cargaComboDeTablaAuxiliar(ComboBox2, tablaAuxiliarPlatillos)
        ComboBox1.Items.Add("")
        ComboBox3.Items.Add("0")
        For I = 1 To 100
            ComboBox1.Items.Add(I.ToString)
            ComboBox3.Items.Add(I.ToString)
        Next

        ComboBox4.Items.Add("")
        cargaComboDeTablaAuxiliar(ComboBox4, tablaAuxiliarMesas)


        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0

        fecha = Date.Today.ToShortDateString
        hora = Format(Now, "Long Time")

        ' Runs after Inicia has stored the table, because ShowDialog raises Load.
        If Not mesaCom.Equals("") Then ComboBox4.SelectedItem = mesaCom
    End Sub
    ''' <summary>
    ''' Reads the record named by mesa and numeroPartida into the fields, one line per field in the
    ''' order GuardaRegistro writes them.
    ''' </summary>
    Private Sub CargaRegistro()
        Dim linea As String
        ' Example: mesa "3" and partida "12" give 0003_0012, read from
        ' ComandasPartida_0003_0012.txt in the startup folder.
        Llave = mesa.PadLeft(4, "0") & "_" & numeroPartida.PadLeft(4, "0")
        Dim NombreArchivo As String
        NombreArchivo = path & Llave & ".txt"
        Try
            Dim sr As New StreamReader(NombreArchivo)
            linea = sr.ReadLine
            mesa = linea
            linea = sr.ReadLine
            ' A bad numeric line only zeroes that field; reading continues with the next line.
            Try
                numeroPartida = Integer.Parse(linea)
            Catch ex As Exception
                MsgBox("numeroPartida invalida leida del archivo")
                numeroPartida = 0
            End Try
            linea = sr.ReadLine
            platillo = linea
            linea = sr.ReadLine
            Try
                cantidad = Integer.Parse(linea)
            Catch ex As Exception
                MsgBox("cantidad invalida leida del archivo")
                cantidad = 0
            End Try
            linea = sr.ReadLine
            Try
                PrecioUnitario = Single.Parse(linea)
            Catch ex As Exception
                MsgBox("Precio Unitario invalida leida del archivo")
                PrecioUnitario = 0
            End Try

            linea = sr.ReadLine
            fecha = linea
            linea = sr.ReadLine
            hora = linea
            linea = sr.ReadLine
            observaciones = linea
            sr.Close()
        Catch ex As Exception
            ' If the file can't be opened, the fields reset to blank and the current date and
            ' time, while mesa and numeroPartida keep the requested values so the panel still
            ' shows them.
            platillo = ""
            cantidad = 0
            PrecioUnitario = 0
            fecha = Date.Today.ToShortDateString
            hora = Format(Now, "Long Time")
            observaciones = ""
            MsgBox("Archivo de entrada no encontrado " & NombreArchivo)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the fields to the record's file, replacing any earlier content; returns False only
    ''' when the file can't be written.
    ''' </summary>
    Private Function GuardaRegistro() As Boolean
        Dim NombreArchivo As String
        Llave = mesa.PadLeft(4, "0") & "_" & numeroPartida.PadLeft(4, "0")
        NombreArchivo = path & Llave & ".txt"
        Dim yaExiste As Boolean
        yaExiste = My.Computer.FileSystem.FileExists(NombreArchivo)
        ' Only a new record gets the current date and time and a unit price from the dish table.
        ' An existing record keeps the price, date and time shown in the panel.
        If Not yaExiste Then
            fecha = Date.Today.ToShortDateString
            hora = Format(Now, "Long Time")
            Label7.Text = Date.Today.ToShortDateString
            Label8.Text = Format(Now, "Long Time")
            PrecioUnitario = 0
            Dim nColumnas As Integer = 6
            Dim Columnas(nColumnas) As String
            Dim Valores(nColumnas) As String

            If LeePlatillo(ComboBox2.SelectedItem, ruta, tablaAuxiliarPlatillos, Columnas, Valores) Then
                ' Columns are matched by name over slots 1 to 6; a price that doesn't parse as an
                ' integer leaves the price at 0 after the message.
                For I = 1 To nColumnas
                    If Columnas(I) = "precio" Then
                        Try
                            PrecioUnitario = Integer.Parse(Valores(I))
                        Catch ex As Exception
                            MsgBox("Precio Uitario Invalido guardado en archivo para  platillo " + ComboBox2.SelectedItem)
                        End Try
                    End If

                Next
            Else
                MsgBox("No existe el platillo " + ComboBox2.SelectedItem)

            End If

        End If
        Try
            ' This line order is the file format that CargaRegistro and the dialog buttons read
            ' back.
            Dim sw As New StreamWriter(NombreArchivo)
            sw.WriteLine(mesa)
            sw.WriteLine(numeroPartida)
            sw.WriteLine(platillo)
            sw.WriteLine(cantidad)
            sw.WriteLine(PrecioUnitario)
            sw.WriteLine(fecha)
            sw.WriteLine(hora)
            sw.WriteLine(observaciones)
            sw.Close()
        Catch
            MsgBox("Error al abrir el archivo de salida " & NombreArchivo)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Copies the panel into the fields; an unparsable price becomes 0, and quantity is parsed
    ''' directly because its list holds only numeric strings.
    ''' </summary>
    Private Sub panelALasVariables()
        mesa = ComboBox4.SelectedItem
        numeroPartida = ComboBox1.SelectedItem
        platillo = ComboBox2.SelectedItem
        cantidad = Integer.Parse(ComboBox3.SelectedItem)
        Try
            PrecioUnitario = Integer.Parse(TextBox1.Text)
        Catch ex As Exception
            PrecioUnitario = 0
        End Try

        fecha = Label7.Text
        hora = Label8.Text
        observaciones = TextBox5.Text
    End Sub
    Private Function validarTodasLasVariables()
        Dim error1 As Boolean = False
        If error1 Then Return False
        Return True
    End Function
    Private Sub variablesAlPanel()
        ComboBox4.SelectedItem = mesa
        ComboBox1.SelectedItem = numeroPartida
        ' Selecting the dish can raise ComboBox2_SelectedIndexChanged, which writes the catalogue
        ' price into TextBox1. Setting TextBox1 afterwards makes the stored price win.
        ComboBox2.SelectedItem = platillo
        ComboBox3.SelectedItem = cantidad.ToString
        TextBox1.Text = PrecioUnitario.ToString
        Label7.Text = fecha
        Label8.Text = hora
        TextBox5.Text = observaciones
        Label1.Text = ""
        Dim nColumnas As Integer = 6
        Dim Columnas(nColumnas) As String
        Dim Valores(nColumnas) As String

        ' The description label is refreshed from the dish table here, since the stored record has
        ' no description line.
        If LeePlatillo(platillo, ruta, tablaAuxiliarPlatillos, Columnas, Valores) Then
            For I = 1 To nColumnas
                If Columnas(I) = "descripcion" Then
                    Label1.Text = Valores(I)
                End If

            Next
        Else
            MsgBox("No existe el platillo " + ComboBox2.SelectedItem)

        End If

    End Sub
    ''' <summary>
    ''' Resetting the dish list to its blank entry can also raise ComboBox2_SelectedIndexChanged.
    ''' </summary>
    Private Sub limpiarElPanel()
        ComboBox4.SelectedIndex = 0
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        TextBox1.Text = "0"
        TextBox5.Text = ""
        fecha = Date.Today.ToShortDateString
        hora = Format(Now, "Long Time")
        Label7.Text = Date.Today.ToShortDateString
        Label8.Text = Format(Now, "Long Time")
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        'salvar los datos que se encuentren
        'en el panel(guardarPanel)
        'limpiar el panel(clear Panel)
        Dim Ok As Boolean
        If Not validarTodasLasVariables() Then
            Exit Sub
        End If
        panelALasVariables()
        ' Fields must be filled from the panel first, because GuardaRegistro builds the key and
        ' the file from them.
        Ok = GuardaRegistro()
        If Ok Then
            MsgBox("Registro grabado mesa " & mesa & " partida " & numeroPartida)
            limpiarElPanel()
            ' Marks the key cache stale so the next-record button rescans and sees a newly created
            ' file.
            llavesCargadas = False
        End If
        Me.TextBox1.Focus()
        Return
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        Me.Dispose()
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        'le algun indice de un registro(Llave)
        'intenta recuperar el registro
        'de un archivo
        ' y trata de ponerlo

        'en el panel
        Llave = ComboBox4.SelectedItem.ToString.Trim & ComboBox1.SelectedItem.ToString.Trim
        ' Table and line are captured before limpiarElPanel resets both lists; CargaRegistro then
        ' pads them into the key.
        mesa = ComboBox4.SelectedItem.ToString.Trim
        numeroPartida = ComboBox1.SelectedItem.ToString.Trim
        limpiarElPanel()
        CargaRegistro()
        variablesAlPanel()
        Me.ComboBox4.Focus()
        Return
    End Sub

    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        Dim archivo As String
        Dim flujo As FileStream = Nothing
        Dim mesaArchivo, partidaArchivo As String

        limpiarElPanel()
        OpenFileDialog1.Filter = "Archivos de Datos |" & prefijo & "*.txt"
        OpenFileDialog1.InitialDirectory = ruta
        OpenFileDialog1.Title = "Seleccione un registro a examinar"

        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then Return

        Try
            archivo = OpenFileDialog1.FileName
            flujo = New FileStream(archivo, FileMode.Open, FileAccess.Read)
            Dim lector As New StreamReader(flujo)
            ' Only the first two lines are read here. The record actually loaded is the file
            ' CargaRegistro rebuilds from them, which need not be the chosen file.
            mesaArchivo = lector.ReadLine.Trim
            partidaArchivo = lector.ReadLine.Trim

            Llave = mesaArchivo.PadLeft(4, "0") & "_" & partidaArchivo.PadLeft(4, "0")
            ComboBox4.SelectedItem = mesaArchivo
            ComboBox1.SelectedItem = partidaArchivo

            flujo.Close()
        Catch
            ' A file with fewer than two lines makes Trim fail and also lands here.
            If flujo IsNot Nothing Then flujo.Close()
            MsgBox("No existe el registro")
            Return
        End Try
        limpiarElPanel()
        mesa = mesaArchivo
        numeroPartida = partidaArchivo

        CargaRegistro()
        variablesAlPanel()
        Return
    End Sub

    Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
        Dim respuesta As DialogResult
        Dim NombreArchivo As String
        'elimina el registro
        'del panel actual
        'de archivo
        llavesCargadas = False
        ' The key is built from the panel's current table and line, padded the same way as in
        ' GuardaRegistro.
        Llave = ComboBox4.SelectedItem.ToString.PadLeft(4, "0") & "_" & ComboBox1.SelectedItem.ToString.PadLeft(4, "0")
        respuesta = MessageBox.Show("¿Desea eliminar el registro permanentemente?", "Pregunta", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2, MessageBoxOptions.RightAlign, False)
        If respuesta = DialogResult.Yes Then
            NombreArchivo = path & Llave & ".txt"
            Try
                ' AllDialogs shows the system confirmation and progress. Cancelling there throws,
                ' which is caught, so the panel is left as it was.
                My.Computer.FileSystem.DeleteFile(NombreArchivo, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            Catch ex As Exception
                MessageBox.Show("Error al abrir el archivo(" & NombreArchivo & ")", "Error en el Archivo ")
                MessageBox.Show(ex.Message)
                Return
            End Try
            limpiarElPanel()
            ComboBox4.Focus()
            Return
        End If
    End Sub

    Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
        'busca la llave siguiente, a la llave
        'indicada actualmente en el panel
        'si encuentra el registro, lo lee
        'y actualiza el panel
        If Not llavesCargadas Then
            cargarArregloLlaves(llavesCargadas, nLlaves, Llaves, prefijo)
        End If
        ' The search key carries the prefix, e.g. ComandasPartida_0003_0012, matching the form the
        ' cached keys are compared in.
        Llave = buscarSiguienteLlave(prefijo & ComboBox4.SelectedItem.ToString.PadLeft(4, "0") & "_" & ComboBox1.SelectedItem.ToString.PadLeft(4, "0"), nLlaves, Llaves)
        limpiarElPanel()
        ' The table is the four characters after the prefix and the line the four after the
        ' underscore: ComandasPartida_0003_0013 gives "0003" and "0013".
        mesa = Llave.Substring(prefijo.Length, 4)
        numeroPartida = Llave.Substring(prefijo.Length + 5, 4)
        CargaRegistro()
        variablesAlPanel()
        Me.ComboBox4.Focus()
        Return
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim archivo As String
        Dim flujo As FileStream = Nothing
        Dim mesaArchivo, partidaArchivo As String

        If ComboBox4.SelectedItem.ToString.Trim = "" Then
            MsgBox("Seleccione una Mesa")
            Return

        End If
        ' Same flow as button4, but the dialog lists only the selected table's files; table 3
        ' gives ComandasPartida_0003_*.txt.
        OpenFileDialog1.Filter = "Archivos de Datos |" & prefijo & ComboBox4.SelectedItem.ToString.PadLeft(4, "0") & "_*.txt"
        limpiarElPanel()
        OpenFileDialog1.InitialDirectory = ruta
        OpenFileDialog1.Title = "Seleccione un registro a examinar"

        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then Return

        Try
            archivo = OpenFileDialog1.FileName
            flujo = New FileStream(archivo, FileMode.Open, FileAccess.Read)
            Dim lector As New StreamReader(flujo)
            mesaArchivo = lector.ReadLine.Trim
            partidaArchivo = lector.ReadLine.Trim

            Llave = mesaArchivo.PadLeft(4, "0") & "_" & partidaArchivo.PadLeft(4, "0")
            ComboBox4.SelectedItem = mesaArchivo
            ComboBox1.SelectedItem = partidaArchivo

            flujo.Close()
        Catch
            If flujo IsNot Nothing Then flujo.Close()
            MsgBox("No existe el registro")
            Return
        End Try
        limpiarElPanel()
        mesa = mesaArchivo
        numeroPartida = partidaArchivo

        CargaRegistro()
        variablesAlPanel()


        Return
    End Sub


    ''' <summary>
    ''' Fills the price box and description label from the dish table whenever the dish selection
    ''' changes.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        TextBox1.Text = "0"
        Label1.Text = ""
        Dim nColumnas As Integer = 6
        Dim Columnas(nColumnas) As String
        Dim Valores(nColumnas) As String

        If LeePlatillo(ComboBox2.SelectedItem, ruta, tablaAuxiliarPlatillos, Columnas, Valores) Then
            For I = 1 To nColumnas
                If Columnas(I) = "precio" Then
                    Try
                        ' The price is shown only if it parses as an integer; otherwise TextBox1
                        ' keeps the 0 set above.
                        Call Integer.Parse(Valores(I))
                        TextBox1.Text = Valores(I)
                    Catch ex As Exception
                        MsgBox("Precio Uitario Invalido guardado en archivo para  platillo " + ComboBox2.SelectedItem)
                    End Try
                End If

                If Columnas(I) = "descripcion" Then
                    Label1.Text = Valores(I)
                End If
            Next
        Else
            MsgBox("No existe el platillo " + ComboBox2.SelectedItem)

        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' These locals shadow the fields of the same names, so the shared key cache and the
        ' current table field stay unchanged.
        Dim llavesMesa(500) As String
        Dim nLlaves As Integer
        Dim llavesCargadas As Boolean
        Dim mesa As String
        mesa = ComboBox4.SelectedItem.ToString.Trim
        If ComboBox4.SelectedItem.ToString.Trim = "" Then
            MsgBox("Seleccione una Mesa")
            Return
        End If
        ' limpiarElPanel resets the table list too, which is why the table is captured beforehand
        ' and reselected at the end.
        limpiarElPanel()
        ' Only this table's keys are loaded, in order, and the next line number follows the highest
        ' one, so a deleted line does not make it name an existing line.
        cargarArregloLlaves(llavesCargadas, nLlaves, llavesMesa, prefijo & mesa.PadLeft(4, "0") & "_")
        If nLlaves > 0 Then nLlaves = Integer.Parse(llavesMesa(nLlaves).Substring(prefijo.Length + 5, 4))
        nLlaves += 1
        ComboBox1.SelectedItem = nLlaves.ToString
        ComboBox4.SelectedItem = mesa
        Return
    End Sub
    ''' <summary>
    ''' Opens the form modally with the given table preselected; the call returns only after the
    ''' form closes.
    ''' </summary>
    Public Sub Inicia(ByVal mesaComanda As String)
        mesaCom = mesaComanda
        Me.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' The query form is shown through its own Inicia for the selected table and disposed once
        ' that call returns.
        Dim comanda As New ConsultaComanda
        comanda.Inicia(ComboBox4.SelectedItem)
        comanda.Dispose()

        Return
    End Sub
End Class
