' Builds a plain-text bill for one table and opens it in Notepad. It reads the table's line items
' from one text file per item, then reads the order header, and writes the subtotal, IVA and
' total. Load fills the table combo and, when Inicia has supplied a table, builds the report at
' once. Button1 rebuilds the report for the current selection, while button4 only selects a table
' by reading the key at the top of an order file. CargaPartidas fills the class-level item arrays
' and nLlaves, which ElaboraYMuestraReporte then reads, so the two must run in that order for the
' same table.
Imports System.IO

Public Class ConsultaComanda
    Dim Llave As String
    Dim folio As String
    Dim meseroPrincipal As String
    Dim meseroAuxiliar As String
    Dim numPersonas As Integer
    Dim fecha As String
    Dim hora As String
    Dim observaciones As String
    Dim mesa As String

    ''' <summary>
    ''' Item arrays have 501 slots; loaded items use indices 1 to nLlaves, index 0 keeps its
    ''' default, and nothing here clears them between tables.
    ''' </summary>
    Dim numeroPartida(500) As Integer
    Dim platillo(500) As String
    Dim cantidad(500) As Integer
    Dim PrecioUnitario(500) As Single
    Dim PrecioPartida(500) As Single
    ''' <summary>
    ''' Table supplied by Inicia; the empty default means no preselection on load.
    ''' </summary>
    Dim mesaCom As String = ""

    Dim path As String = ""    ' ruta base del programa 
    Dim ruta As String = ""    ' ruta donde se leen los archivos 
    Dim prefijoComandas As String = ""
    Dim prefijoComandasPartida As String = ""

    ''' <summary>
    ''' The item loop reads keys from Llaves(1) to Llaves(nLlaves) after these three are passed to
    ''' cargarArregloLlaves.
    ''' </summary>
    Dim nLlaves As Integer = 0
    Dim Llaves(500) As String
    Dim llavesCargadas As Boolean = False
    Dim OpenFileDialog1 As New OpenFileDialog
    Dim tablaAuxiliarMesas As String
    Dim tablaAuxiliarMeseros As String

    Private Sub ConsultaComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The culture also governs Integer.Parse, Single.Parse, ToShortDateString and the numeric
        ' formats used later in this form.
        My.Application.ChangeCulture("es-Mx")

        tablaAuxiliarMeseros = "Mesero_"
        tablaAuxiliarMesas = "Mesas_"
        ' ruta keeps the trailing backslash, which the report file name relies on.
        path = Application.StartupPath + "\"
        ruta = path
        prefijoComandas = "Comandas_"
        prefijoComandasPartida = "ComandasPartida_"
        path = path + prefijoComandas
        ' carga combos de mesas que reciben comanda 
        ComboBox1.Items.Add("")
        cargaComboDeTablaAuxiliar(ComboBox1, tablaAuxiliarMesas)
        ' Index 0 is the blank item added first, so nothing is selected unless mesaCom overrides
        ' it below.
        ComboBox1.SelectedIndex = 0
        fecha = Date.Today.ToShortDateString
        hora = Format(Now, "Long Time")
        folio = ""
        ' preseleccionado el combo mesas si recibe valor por parametro 
        If (mesaCom.Equals("") = False) Then
            ComboBox1.SelectedItem = mesaCom
        End If
        ' A blank selection skips loading, so opening the form without a table only shows the
        ' combo.
        If ComboBox1.SelectedItem <> "" Then
            CargaPartidas(ComboBox1.SelectedItem, numeroPartida, _
                         platillo, cantidad, _
                          PrecioUnitario, PrecioPartida, prefijoComandasPartida, ruta)
            ElaboraYMuestraReporte(ComboBox1.SelectedItem, numeroPartida, _
                         platillo, cantidad, _
                          PrecioUnitario, _
                           PrecioPartida, ruta)
        End If
    End Sub

    ''' <summary>
    ''' The ByRef arrays are the form's own fields, so what is written here is what
    ''' ElaboraYMuestraReporte reads next.
    ''' </summary>
    Private Sub CargaPartidas(ByVal mesa As String, _
                           ByRef arrNumeroPartida() As Integer, _
                           ByRef arrPlatillo() As String, _
                           ByRef arrCantidad() As Integer, _
                           ByRef arrPrecioUnitario() As Single, _
                           ByRef arrPrecioPartida() As Single, _
                           ByVal prefijoComandasPartida As String, _
                           ByVal ruta As String)
        Dim r As Integer


        Dim registro As String
        Dim nombreArchivo As String
        Dim sArchivo As StreamReader ' Archivo de las partidas
        If mesa.Trim = "" Then
            MsgBox("Seleccione una mesa ")
            Exit Sub
        End If
        ' Pads the table to four digits: table "7" gives the key prefix "ComandasPartida_0007_".
        cargarArregloLlaves(llavesCargadas, _
                 nLlaves, _
                 Llaves, _
                 prefijoComandasPartida & mesa.PadLeft(4, "0") & "_")

        'Lee las partidas de la cuenta
        For r = 1 To nLlaves
            ' creo el nombre del archivo 
            nombreArchivo = ruta & "\" & Llaves(r) & ".txt"
            Try
                sArchivo = New StreamReader(nombreArchivo)
                registro = sArchivo.ReadLine()
                ' leo el registro de datos 
                registro = sArchivo.ReadLine()
                ' A bad number shows a message and stores 0 instead of aborting, so the item still
                ' appears in the report.
                Try
                    arrNumeroPartida(r) = Integer.Parse(registro)
                Catch ex As Exception
                    MsgBox("numeroPartida invalida leida del archivo " & registro)
                    arrNumeroPartida(r) = 0
                End Try
                registro = sArchivo.ReadLine()
                arrPlatillo(r) = registro
                registro = sArchivo.ReadLine()

                Try
                    arrCantidad(r) = Integer.Parse(registro)
                Catch ex As Exception
                    MsgBox("cantidad invalida leida del archivo " & registro)
                    arrCantidad(r) = 0
                End Try
                registro = sArchivo.ReadLine()
                Try
                    arrPrecioUnitario(r) = Single.Parse(registro)
                Catch ex As Exception
                    MsgBox("Precio Unitario invalida leida del archivo" & registro)
                    arrPrecioUnitario(r) = 0
                End Try
                ' For example, 2 × 45.50 gives 91.00; a quantity or price stored as 0 makes the
                ' line total 0.
                arrPrecioPartida(r) = arrPrecioUnitario(r) * arrCantidad(r)

                registro = sArchivo.ReadLine()
                registro = sArchivo.ReadLine()
                registro = sArchivo.ReadLine()

                sArchivo.Close()
            Catch ex As Exception
                ' Any exception in the outer Try, not only a missing file, lands here and ends the
                ' loop, so later slots keep whatever they held before.
                MsgBox("Archivo de entrada no encontrado " & nombreArchivo)
                Exit Sub
            End Try
        Next r
    End Sub


    Private Sub ElaboraYMuestraReporte(ByVal mesa As String, _
                          ByVal arrNumeroPartida() As Integer, _
                          ByVal arrPlatillo() As String, _
                          ByVal arrCantidad() As Integer, _
                          ByVal arrPrecioUnitario() As Single, _
                          ByVal arrPrecioPartida() As Single, _
                          ByVal ruta As String)
        Dim count As Integer
        Dim nombreRepCom As String
        Dim totalPagar As Single
        Dim numCampos As Integer = 8
        Dim cabecera(numCampos) As String

        Dim pSW As StreamWriter
        Dim subTotal As Single
        Dim iva As Single
        Dim arrPDatos(numCampos) As String

        ' On success, fields 2 to 8 are folio, main waiter, auxiliary waiter, number of people,
        ' date, time and remarks.
        If LeeCabeceraComanda(mesa, ruta, prefijoComandas, cabecera, _
                          arrPDatos) Then
            folio = arrPDatos(2)
            meseroPrincipal = arrPDatos(3)
            meseroAuxiliar = arrPDatos(4)
            Try
                numPersonas = Integer.Parse(arrPDatos(5))
            Catch ex As Exception
                MsgBox("numPersonas invalido leida del archivo " & arrPDatos(5))

                numPersonas = 0
            End Try
            fecha = arrPDatos(6)
            hora = arrPDatos(7)
            observaciones = arrPDatos(8)
        Else
            ' Without a header, folio, date and time are blank and today's date and time, as on
            ' first load, and not those of a table viewed before.
            folio = ""
            fecha = Date.Today.ToShortDateString
            hora = Format(Now, "Long Time")
            MsgBox("No existe la cabecera de la comanda para la mesa " & mesa)
        End If

        ' One report file per table; passing False to the StreamWriter overwrites any earlier
        ' report for that table.
        nombreRepCom = ruta & "ReporteComandaMesa_" & mesa & ".txt"
        pSW = New StreamWriter(nombreRepCom, False)

        pSW.WriteLine("  ")
        pSW.WriteLine("  ")
        pSW.WriteLine("Mesa " & mesa & " Folio:" & folio & " " & fecha & " " & hora)
        pSW.WriteLine("  ")
        pSW.WriteLine("  No. Platillo   Cantidad Precio    Total")
        subTotal = 0
        ' The bound is the field nLlaves, not an array length, so this depends on the
        ' CargaPartidas call just made.
        For count = 1 To nLlaves
            ' Columns are item number right-aligned in 3, dish left-aligned in 15 (longer names
            ' push the rest right), quantity in 3, unit price in 6, and line total in 9 with
            ' grouping, so 1234.5 prints as " 1,234.50".
            pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & " " & _
                                              "" & arrPlatillo(count).PadRight(15) & " " & _
                           "" & String.Format("{0:###}", arrCantidad(count)).PadLeft(3) & " " & _
                           "" & String.Format("{0:###0.00}", arrPrecioUnitario(count)).PadLeft(6) & _
                           "" & String.Format("{0:##,##0.00}", arrPrecioPartida(count)).PadLeft(9))
            subTotal += arrPrecioPartida(count)
        Next count
        ' With a subtotal of 200.00 and a rate of 0.16 from PorcientoIva, IVA is 32.00 and the
        ' total is 232.00.
        iva = subTotal * PorcientoIva()
        ' The summary rows take index 0, which is never loaded, so their index column is blank.
        count = 0
        pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & "                           " & "_________")
        pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & "  SubTotal                 " & "" & String.Format("{0:##,##0.00}", subTotal).PadLeft(9))
        pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & "  IVA                      " & "" & String.Format("{0:##,##0.00}", iva).PadLeft(9))
        totalPagar = subTotal + iva
        pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & "                           " & "_________")
        pSW.WriteLine("  " & String.Format("{0:###}", arrNumeroPartida(count)).PadLeft(3) & "  Total                    " & "" & String.Format("{0:##,##0.00}", totalPagar).PadLeft(9))

        pSW.Close()

        ' The writer is closed first so Notepad shows the complete file; Shell does not wait for
        ' Notepad to exit.
        Call Shell("notepad.exe " & nombreRepCom, AppWinStyle.NormalFocus)

    End Sub
    ''' <summary>
    ''' Sets the table before Show so that Load, which runs on the first Show, can preselect the
    ''' table and build its report.
    ''' </summary>
    Public Sub Inicia(ByVal mesaComanda As String)
        mesaCom = mesaComanda
        Me.Show()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.SelectedItem <> "" Then
            CargaPartidas(ComboBox1.SelectedItem, numeroPartida, _
                          platillo, cantidad, _
                           PrecioUnitario, PrecioPartida, prefijoComandasPartida, ruta)
            ElaboraYMuestraReporte(ComboBox1.SelectedItem, numeroPartida, _
                          platillo, cantidad, _
                           PrecioUnitario, _
                            PrecioPartida, ruta)
        End If
    End Sub

    ''' <summary>
    ''' Reads the first line of a saved order file, trimmed, as a key and selects it in the combo;
    ''' no report is built until Button1 is pressed.
    ''' </summary>
    Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
        Dim Archivo As FileStream = Nothing
        Dim Lector As StreamReader

        OpenFileDialog1.Filter = "Archivos de Datos |" & prefijoComandas & "*.txt"
        OpenFileDialog1.InitialDirectory = ruta
        OpenFileDialog1.Title = "Seleccione un registro a examinar"
        'Mostramos el dialogo; si no se selecciona un archivo
        'damos por cancelada la operación.
        Dim resultado As DialogResult = OpenFileDialog1.ShowDialog()

        ' Only Cancel aborts; any other result goes on to open the chosen file.
        If (resultado = Windows.Forms.DialogResult.Cancel) Then
            Exit Sub
        End If
        Try
            'Abrimos usando un archivo stream
            Archivo = New FileStream(OpenFileDialog1.FileName, FileMode.Open, _
                                                        FileAccess.Read)
            Lector = New StreamReader(Archivo)
            'Leemos la llave del archivo y la seleccionamos en el combo
            Llave = Lector.ReadLine.Trim
            ComboBox1.SelectedItem = Llave
            'cerramos el archivo
            Archivo.Close()
        Catch
            ' Archivo starts as Nothing, so this check tells whether the FileStream was opened
            ' before the failure.
            If Archivo IsNot Nothing Then Archivo.Close()
            MsgBox("No existe el registro")
            Exit Sub
        End Try


    End Sub

End Class
