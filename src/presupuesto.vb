''' <summary>
''' Budgets up to twelve rows of dish plus quantity. Each row's cost comes from the dish's recipe
''' key files and the unit cost of each ingredient, and it is shown in the row's label. One button
''' sums those labels, and the other writes a budget report and a requirements report and opens them
''' in Notepad. The load handler must run first, because it sets the culture, the table prefixes and
''' the folder that every later call uses. Pricing and requirement printing share the key fields
''' nLlaves, Llaves and llavesCargadas, which are refilled through cargarArregloLlaves for each dish
''' before the keys are read.
''' </summary>
Public Class presupuesto
    ''' <summary>
    ''' Declared with upper bound 12, so it holds 13 slots. Rows 1 to 12 match ComboBox1..12 and
    ''' TextBox1..12, and slot 0 is never written, so every loop over these arrays starts at 1.
    ''' </summary>
    Dim platillo(12) As String 'por lo pronto dejare de numerar desde cero para el usuario
    Dim cantidad(12) As Integer 'por lo pronto dejare de numerar desde cero para el usuario
    Dim OpenFileDialog1 As New OpenFileDialog
    ''' <summary>
    ''' Count of valid entries in Llaves after the last cargarArregloLlaves call. The loops read
    ''' Llaves(1) through Llaves(nLlaves).
    ''' </summary>
    Dim nLlaves As Integer = 0
    ''' <summary>
    ''' Key list shared by every dish lookup. It is overwritten for each dish, so its contents
    ''' belong only to the most recent call.
    ''' </summary>
    Dim Llaves(500) As String
    Dim llavesCargadas As Boolean = False
    Dim path As String = ""
    ''' <summary>
    ''' Startup folder with a trailing backslash. Reports are written here and it is passed on for
    ''' ingredient cost lookups, but recipe key files are opened relative to the working directory
    ''' instead.
    ''' </summary>
    Dim ruta As String = ""
    Dim tablaAuxiliarPlatillos As String
    Dim tablaAuxiliarIngredientes As String
    Dim tablaAuxiliarRecetas As String
    ''' <summary>
    ''' Date and time text printed in report headers. Both report builders refresh it, so each
    ''' report shows when it was generated rather than when the form loaded.
    ''' </summary>
    Dim fecha, hora As String

    Private Sub presupuesto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Switching to es-MX before anything else matters: Single.Parse, Integer.Parse and the
        ' "#,##0.00" formats below all use this culture's separators. Labels written with a comma
        ' as the thousands separator can then be parsed back by Button2_Click.
        My.Application.ChangeCulture("es-Mx")
        fecha = Date.Today.ToShortDateString()
        hora = Format(Now, "Long Time")

        tablaAuxiliarPlatillos = "Platillos_"
        tablaAuxiliarIngredientes = "Ingrediente_"
        tablaAuxiliarRecetas = "Receta_Ingrediente_"
        ' Ends with "\" so that a file name can be appended directly, as in ruta +
        ' "ReportePresupuesto.txt".
        path = Application.StartupPath() & "\"
        ruta = path

        ' All twelve dish combos are filled from the same "Platillos_" table, so every row offers
        ' the same list of dishes.
        cargaComboDeTablaAuxiliar(ComboBox1, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox2, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox3, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox4, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox5, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox6, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox7, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox8, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox9, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox10, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox11, tablaAuxiliarPlatillos)
        cargaComboDeTablaAuxiliar(ComboBox12, tablaAuxiliarPlatillos)


    End Sub

    'una partida son un conjunto de Numero de llaves
    Private Function CalculaPrecioPartida(ByVal platillo As String, ByVal CantidadSt As String) As Single
        ' In VB a string compared with = treats Nothing and "" as equal, so this catches both an
        ' unselected combo and an empty name. The next check catches names made only of spaces.
        If platillo = vbNullString Then
            CalculaPrecioPartida = 0
            Exit Function
        End If
        If platillo.Trim = "" Then
            CalculaPrecioPartida = 0
            Exit Function
        End If
        'cargar la lista de las llaves de los ingredientes de el platillo
        Dim tablaAuxiliarRecetaPlatillo As String = tablaAuxiliarRecetas + platillo.Trim + "_"
        cargarArregloLlaves(llavesCargadas, nLlaves, Llaves, tablaAuxiliarRecetaPlatillo)
        'recorre la lista de las llaves buscando los costos
        Dim costo As Double
        Dim cantidadUsada As Double
        Dim Cantidad As Integer
        Try
            ' The quantity arrives as text. The report builders pass an Integer that is converted
            ' implicitly, so 3 becomes "3". Blank or non-numeric text makes the whole row cost 0.
            Cantidad = Integer.Parse(CantidadSt)
        Catch ex As Exception
            CalculaPrecioPartida = 0
            Exit Function
        End Try

        Dim fullpath As String
        Dim StreamReader As IO.StreamReader = Nothing
        Dim linea1 As String
        Dim ingrediente As String
        costo = 0
        ' Runs zero times when the dish has no keys, so such a dish costs 0.
        For indice As Integer = 1 To nLlaves
            fullpath = ".\" & Llaves(indice) & ".txt"
            'abrir archivo llave la llave y acumula el costo
            Try
                StreamReader = New IO.StreamReader(fullpath)
                ' The first line of each key file is skipped. The second holds the ingredient name
                ' and the third the amount of that ingredient used per dish.
                linea1 = StreamReader.ReadLine
                linea1 = StreamReader.ReadLine
                ingrediente = linea1
                linea1 = StreamReader.ReadLine

                Try
                    ' A missing third line or unparsable text is reported and counted as 0, so
                    ' only this ingredient drops out and the rest of the dish is still priced.
                    cantidadUsada = Single.Parse(linea1)
                Catch ex As Exception
                    MsgBox("cantidad invalida leida del archivo(" + linea1 + ")")
                    cantidadUsada = 0
                End Try
                ' Each ingredient adds dishes × amount per dish × unit cost. For example, 3 dishes
                ' × 0.25 per dish × 40 per unit adds 30.
                costo = costo + Cantidad * cantidadUsada * LeeCostoUnitarioIngrediente(ingrediente, ruta, tablaAuxiliarIngredientes)
                StreamReader.Close()
            Catch ex As Exception
                ' Any failure while opening or reading a key file lands here. The reader is closed
                ' and the row returns 0, discarding whatever cost was already accumulated for
                ' earlier ingredients.
                If StreamReader IsNot Nothing Then StreamReader.Close()
                MsgBox("Archivo de entrada no encontrado " & fullpath)
                CalculaPrecioPartida = 0
                Exit Function
            End Try
        Next
        ' costo is a Double but the function returns Single, so the sum is narrowed here.
        Return costo
    End Function

    Private Sub enviaAlPanelElPrecio(ByVal LabelPrecio As Label, ByVal precio As Single)
        'escribe el resultadoen el texto
        LabelPrecio.Text = String.Format("{0:##,###,##0.00}", precio).PadLeft(9)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Each row is repriced both when its dish changes and when its quantity box loses focus,
        ' so the label follows whichever input changed last.
        enviaAlPanelElPrecio(Label1, CalculaPrecioPartida(ComboBox1.SelectedItem, TextBox1.Text))
    End Sub

    ''' <summary>
    ''' Editing the quantity alone never reprices the row. The new price appears only once focus
    ''' leaves the box.
    ''' </summary>
    Private Sub TextBox1_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        enviaAlPanelElPrecio(Label1, CalculaPrecioPartida(ComboBox1.SelectedItem, TextBox1.Text))
    End Sub
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        enviaAlPanelElPrecio(Label2, CalculaPrecioPartida(ComboBox2.SelectedItem, TextBox2.Text))
    End Sub

    Private Sub TextBox2_LostFocus2(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        enviaAlPanelElPrecio(Label2, CalculaPrecioPartida(ComboBox2.SelectedItem, TextBox2.Text))
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        enviaAlPanelElPrecio(Label3, CalculaPrecioPartida(ComboBox3.SelectedItem, TextBox3.Text))
    End Sub

    Private Sub TextBox3_LostFocus3(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        enviaAlPanelElPrecio(Label3, CalculaPrecioPartida(ComboBox3.SelectedItem, TextBox3.Text))
    End Sub
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        enviaAlPanelElPrecio(Label4, CalculaPrecioPartida(ComboBox4.SelectedItem, TextBox4.Text))
    End Sub

    Private Sub TextBox4_LostFocus4(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        enviaAlPanelElPrecio(Label4, CalculaPrecioPartida(ComboBox4.SelectedItem, TextBox4.Text))
    End Sub
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        enviaAlPanelElPrecio(Label5, CalculaPrecioPartida(ComboBox5.SelectedItem, TextBox5.Text))
    End Sub

    Private Sub TextBox5_LostFocus5(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        enviaAlPanelElPrecio(Label5, CalculaPrecioPartida(ComboBox5.SelectedItem, TextBox5.Text))
    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        enviaAlPanelElPrecio(Label6, CalculaPrecioPartida(ComboBox6.SelectedItem, TextBox6.Text))
    End Sub

    Private Sub TextBox6_LostFocus6(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        enviaAlPanelElPrecio(Label6, CalculaPrecioPartida(ComboBox6.SelectedItem, TextBox6.Text))
    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        enviaAlPanelElPrecio(Label7, CalculaPrecioPartida(ComboBox7.SelectedItem, TextBox7.Text))
    End Sub

    Private Sub TextBox7_LostFocus7(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        enviaAlPanelElPrecio(Label7, CalculaPrecioPartida(ComboBox7.SelectedItem, TextBox7.Text))
    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        enviaAlPanelElPrecio(Label8, CalculaPrecioPartida(ComboBox8.SelectedItem, TextBox8.Text))
    End Sub

    Private Sub TextBox8_LostFocus8(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus
        enviaAlPanelElPrecio(Label8, CalculaPrecioPartida(ComboBox8.SelectedItem, TextBox8.Text))
    End Sub
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        enviaAlPanelElPrecio(Label9, CalculaPrecioPartida(ComboBox9.SelectedItem, TextBox9.Text))
    End Sub

    Private Sub TextBox9_LostFocus9(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        enviaAlPanelElPrecio(Label9, CalculaPrecioPartida(ComboBox9.SelectedItem, TextBox9.Text))
    End Sub
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        enviaAlPanelElPrecio(Label10, CalculaPrecioPartida(ComboBox10.SelectedItem, TextBox10.Text))
    End Sub

    Private Sub TextBox10_LostFocus10(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.LostFocus
        enviaAlPanelElPrecio(Label10, CalculaPrecioPartida(ComboBox10.SelectedItem, TextBox10.Text))
    End Sub
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        enviaAlPanelElPrecio(Label11, CalculaPrecioPartida(ComboBox11.SelectedItem, TextBox11.Text))
    End Sub

    Private Sub TextBox11_LostFocus11(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.LostFocus
        enviaAlPanelElPrecio(Label11, CalculaPrecioPartida(ComboBox11.SelectedItem, TextBox11.Text))
    End Sub
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        enviaAlPanelElPrecio(Label12, CalculaPrecioPartida(ComboBox12.SelectedItem, TextBox12.Text))
    End Sub

    Private Sub TextBox12_LostFocus12(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        enviaAlPanelElPrecio(Label12, CalculaPrecioPartida(ComboBox12.SelectedItem, TextBox12.Text))
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim total As Single
        total = 0.0

        Try
            ' Single.Parse under es-MX accepts the padding and the thousands comma that
            ' enviaAlPanelElPrecio writes, so " 1,234.50" reads back as 1234.5.
            total = total + Single.Parse(Label1.Text)
        Catch ex As Exception
            ' A label that was never priced has text that fails to parse. It is cleared to "" and
            ' adds nothing, so blank rows do not stop the sum.
            Label1.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label2.Text)
        Catch ex As Exception
            Label2.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label3.Text)
        Catch ex As Exception
            Label3.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label4.Text)
        Catch ex As Exception
            Label4.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label5.Text)
        Catch ex As Exception
            Label5.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label6.Text)
        Catch ex As Exception
            Label6.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label7.Text)
        Catch ex As Exception
            Label7.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label8.Text)
        Catch ex As Exception
            Label8.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label9.Text)
        Catch ex As Exception
            Label9.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label10.Text)
        Catch ex As Exception
            Label10.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label11.Text)
        Catch ex As Exception
            Label11.Text = ""
        End Try
        Try
            total = total + Single.Parse(Label12.Text)
        Catch ex As Exception
            Label12.Text = ""
        End Try

        ' Uses the same format and padding as the row labels, so the total lines up with them.
        Label14.Text = String.Format("{0:##,###,##0.00}", total).PadLeft(9)

    End Sub

    Private Sub ElaboraYMuestraReportePresupuesto(ByVal arrPlatillo() As String, ByVal arrCantidad() As Integer, ByVal ruta As String)
        fecha = Date.Today.ToShortDateString()
        hora = Format(Now, "Long Time")
        Dim precio As Single
        Dim NombreCompletoReporte As String = ruta + "ReportePresupuesto.txt"
        ' Passing False overwrites any earlier report in the folder rather than appending to it.
        Dim StreamWriter As New IO.StreamWriter(NombreCompletoReporte, False)
        StreamWriter.WriteLine("  ")
        StreamWriter.WriteLine("                  PRESUPUESTO ")
        StreamWriter.WriteLine(" " + fecha + " " + hora)
        StreamWriter.WriteLine("  ")
        StreamWriter.WriteLine("        Platillo   Cant. Platillos  Total")
        Dim TotalPresupuesto As Single
        TotalPresupuesto = 0
        Dim precioPartida As Single
        ' Every row from 1 to 12 is printed, including unused ones. Their dish is "" (set by
        ' Button1_Click), so PadRight never receives Nothing, and their price is 0.
        For indice As Integer = 1 To UBound(arrPlatillo)
            precioPartida = CalculaPrecioPartida(arrPlatillo(indice), arrCantidad(indice))
            ' The custom format "###" prints nothing for 0, so an unused row shows a blank
            ' quantity rather than "0".
            StreamWriter.WriteLine("  " + String.Format("{0:###}", indice).PadLeft(3) + " " _
                                    + arrPlatillo(indice).PadRight(15) + " " + String.Format("{0:###}", arrCantidad(indice)).PadLeft(3) _
                                    + "       " + String.Format("{0:##,##0.00}", precioPartida).PadLeft(9))
            TotalPresupuesto = TotalPresupuesto + precioPartida
        Next
        ' The subtotal multiplied by PorcientoIva() is the tax line. If that returned 0.16, a
        ' subtotal of 1000 would give a tax of 160 and, after the next addition, a total of 1160.
        precio = TotalPresupuesto * PorcientoIva()

        ' The value 0 formats as "" under "###", so each footer line starts with three padding
        ' spaces and aligns with the numbered rows above.
        Dim indicePartida As Integer = 0
        StreamWriter.WriteLine("  " + String.Format("{0:###}", indicePartida).PadLeft(3) + "                           _________")
        StreamWriter.WriteLine("  " + String.Format("{0:###}", indicePartida).PadLeft(3) + "  SubTotal                 " + String.Format("{0:##,##0.00}", TotalPresupuesto).PadLeft(9))
        StreamWriter.WriteLine("  " + String.Format("{0:###}", indicePartida).PadLeft(3) + "  IVA                      " + String.Format("{0:##,##0.00}", precio).PadLeft(9))
        ' precio is reused: it held the tax, and from here on it holds subtotal plus tax.
        precio = TotalPresupuesto + precio
        StreamWriter.WriteLine("  " + String.Format("{0:###}", indicePartida).PadLeft(3) + "                           _________")
        StreamWriter.WriteLine("  " + String.Format("{0:###}", indicePartida).PadLeft(3) + "  Total                    " + String.Format("{0:##,##0.00}", precio).PadLeft(9))
        ' The writer is closed before Notepad opens the file, so the text is flushed to disk
        ' first.
        StreamWriter.Close()


        ' Wait is True, so this call blocks until Notepad is closed. The requirements report in
        ' Button1_Click is built only after the budget window is dismissed.
        Shell("notepad.exe " & NombreCompletoReporte, AppWinStyle.NormalFocus, True)

    End Sub
    Private Sub ElaboraYMuestraReporteRequerimientos(ByVal arrPlatillo() As String, ByVal arrCantidad() As Integer, ByVal ruta As String)
        fecha = Date.Today.ToShortDateString()
        hora = Format(Now, "Long Time")
        Dim NombreCompletoReporte As String = ruta + "ReporteRequerimentos.txt"
        Dim StreamWriter As New IO.StreamWriter(NombreCompletoReporte, False)
        StreamWriter.WriteLine("  ")
        StreamWriter.WriteLine("                  REQUERIMIENTOS ")
        StreamWriter.WriteLine(" " + fecha + " " + hora)

        ' Each row gets its own header, followed by its ingredient lines from
        ' ImprimeRequerimientosPartida.
        For indice As Integer = 1 To UBound(arrPlatillo)
            StreamWriter.WriteLine("  ")
            StreamWriter.WriteLine("        Platillo   Cant. Platillos")
            ' The price is discarded, but the call still runs the key load and can show the same
            ' message boxes as the pricing path.
            CalculaPrecioPartida(arrPlatillo(indice), arrCantidad(indice))
            StreamWriter.WriteLine("  " + String.Format("{0:###}", indice).PadLeft(3) + " " _
                                    + arrPlatillo(indice).PadRight(15) + " " + String.Format("{0:###}", arrCantidad(indice)).PadLeft(3) _
                                   )
            ' The quantity is passed as an Integer into a String parameter and parsed back inside.
            ' A row with quantity 0 still lists its ingredients, with totals of 0.
            ImprimeRequerimientosPartida(StreamWriter, arrPlatillo(indice), arrCantidad(indice))
        Next
        StreamWriter.Close()
        ' Wait is False here, so the form stays responsive while this report is open.
        Shell("notepad.exe " & NombreCompletoReporte, AppWinStyle.NormalFocus, False)

    End Sub

    ''' <summary>
    ''' Follows the same key and file reading as CalculaPrecioPartida, but writes one report line
    ''' per ingredient instead of returning a cost. A blank dish or unparsable quantity leaves the
    ''' row without any ingredient section.
    ''' </summary>
    Private Sub ImprimeRequerimientosPartida(ByVal Reporte As IO.StreamWriter, ByVal platillo As String, ByVal CantidadSt As String)
        If platillo = vbNullString Then
            Exit Sub
        End If
        If platillo.Trim = "" Then
            Exit Sub
        End If
        'cargar la lista de las llaves de los ingredientes de el platillo
        Dim tablaAuxiliarRecetaPlatillo As String = tablaAuxiliarRecetas + platillo.Trim + "_"
        ' This refills the shared Llaves and nLlaves, replacing whatever the previous dish loaded.
        cargarArregloLlaves(llavesCargadas, nLlaves, Llaves, tablaAuxiliarRecetaPlatillo)
        'recorre la lista de las llaves buscando los costos
        Dim costo As Double
        Dim cantidadUsada As Double
        Dim Cantidad As Integer
        Try
            Cantidad = Integer.Parse(CantidadSt)
        Catch ex As Exception
            Exit Sub
        End Try

        Dim fullpath As String
        Dim StreamReader As IO.StreamReader = Nothing
        Dim linea1 As String
        Dim ingrediente As String
        costo = 0
        Reporte.WriteLine("  ")
        ' The column header is written before any key file is read, so it appears even when the
        ' dish has no ingredients.
        Reporte.WriteLine("        Ingrediente   Cant x Platillo   Cant. Total")

        For indice As Integer = 1 To nLlaves
            fullpath = ".\" & Llaves(indice) & ".txt"
            'abrir archivo llave la llave y acumula el costo
            Try
                StreamReader = New IO.StreamReader(fullpath)
                linea1 = StreamReader.ReadLine
                linea1 = StreamReader.ReadLine
                ingrediente = linea1
                ' The third line is the amount per dish. The same file layout rules as in pricing
                ' apply.
                linea1 = StreamReader.ReadLine

                Try
                    cantidadUsada = Single.Parse(linea1)
                Catch ex As Exception
                    MsgBox("cantidad invalida leida del archivo(" + linea1 + ")")
                    cantidadUsada = 0
                End Try
                costo = costo + Cantidad * cantidadUsada * LeeCostoUnitarioIngrediente(ingrediente, ruta, tablaAuxiliarIngredientes)
                ' For example, 0.25 per dish and 3 dishes print "0.250" and "0.75". An ingredient
                ' name of Nothing, from a file with fewer than two lines, makes PadRight throw,
                ' and that is reported by the catch below.
                Reporte.WriteLine("  " + String.Format("{0:###}", indice).PadLeft(3) + " " _
                                        + ingrediente.PadRight(15) + " " + String.Format("{0:###,##0.000}", cantidadUsada).PadLeft(11) _
                                        + "       " + String.Format("{0:##,##0.00}", Cantidad * cantidadUsada).PadLeft(9))
                StreamReader.Close()
            Catch ex As Exception
                If StreamReader IsNot Nothing Then StreamReader.Close()
                MsgBox("Archivo de entrada no encontrado " & fullpath)
                ' Stops this dish's section after any lines already written. Later rows are still
                ' printed by the caller.
                Exit Sub
            End Try
        Next
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A row without a selected dish is stored as "" with quantity 0. The report builders then
        ' print it with a blank name and price it at 0.
        If ComboBox1.SelectedItem Is Nothing Then
            platillo(1) = ""
            cantidad(1) = 0
        Else
            ' SelectedItem is an Object, and it is converted implicitly to the String slot.
            platillo(1) = ComboBox1.SelectedItem
            ' A selected dish with an empty or non-numeric quantity counts 0 dishes, as its row
            ' is priced at 0.
            Integer.TryParse(TextBox1.Text, cantidad(1))
        End If
        If ComboBox2.SelectedItem Is Nothing Then
            platillo(2) = ""
            cantidad(2) = 0
        Else
            platillo(2) = ComboBox2.SelectedItem
            Integer.TryParse(TextBox2.Text, cantidad(2))
        End If
        If ComboBox3.SelectedItem Is Nothing Then
            platillo(3) = ""
            cantidad(3) = 0
        Else
            platillo(3) = ComboBox3.SelectedItem
            Integer.TryParse(TextBox3.Text, cantidad(3))
        End If
        If ComboBox4.SelectedItem Is Nothing Then
            platillo(4) = ""
            cantidad(4) = 0
        Else
            platillo(4) = ComboBox4.SelectedItem
            Integer.TryParse(TextBox4.Text, cantidad(4))
        End If
        If ComboBox5.SelectedItem Is Nothing Then
            platillo(5) = ""
            cantidad(5) = 0
        Else
            platillo(5) = ComboBox5.SelectedItem
            Integer.TryParse(TextBox5.Text, cantidad(5))
        End If
        If ComboBox6.SelectedItem Is Nothing Then
            platillo(6) = ""
            cantidad(6) = 0
        Else
            platillo(6) = ComboBox6.SelectedItem
            Integer.TryParse(TextBox6.Text, cantidad(6))
        End If
        If ComboBox7.SelectedItem Is Nothing Then
            platillo(7) = ""
            cantidad(7) = 0
        Else
            platillo(7) = ComboBox7.SelectedItem
            Integer.TryParse(TextBox7.Text, cantidad(7))
        End If
        If ComboBox8.SelectedItem Is Nothing Then
            platillo(8) = ""
            cantidad(8) = 0
        Else
            platillo(8) = ComboBox8.SelectedItem
            Integer.TryParse(TextBox8.Text, cantidad(8))
        End If
        If ComboBox9.SelectedItem Is Nothing Then
            platillo(9) = ""
            cantidad(9) = 0
        Else
            platillo(9) = ComboBox9.SelectedItem
            Integer.TryParse(TextBox9.Text, cantidad(9))
        End If
        If ComboBox10.SelectedItem Is Nothing Then
            platillo(10) = ""
            cantidad(10) = 0
        Else
            platillo(10) = ComboBox10.SelectedItem
            Integer.TryParse(TextBox10.Text, cantidad(10))
        End If
        If ComboBox11.SelectedItem Is Nothing Then
            platillo(11) = ""
            cantidad(11) = 0
        Else
            platillo(11) = ComboBox11.SelectedItem
            Integer.TryParse(TextBox11.Text, cantidad(11))
        End If
        If ComboBox12.SelectedItem Is Nothing Then
            platillo(12) = ""
            cantidad(12) = 0
        Else
            platillo(12) = ComboBox12.SelectedItem
            Integer.TryParse(TextBox12.Text, cantidad(12))
        End If
        ' The two reports are built in sequence from the same arrays. Because of the blocking
        ' Shell call in the budget report, the requirements report starts only after Notepad's
        ' first window closes.
        ElaboraYMuestraReportePresupuesto(platillo, cantidad, ruta)
        ElaboraYMuestraReporteRequerimientos(platillo, cantidad, ruta)
    End Sub

End Class
