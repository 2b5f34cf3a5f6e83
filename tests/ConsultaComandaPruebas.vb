''' <summary>
''' The table's ticket, through ConsultaComanda; its report is read from the file it writes.
''' </summary>
Public Class ConsultaComandaPruebas
    Inherits Prueba

    ''' <summary>
    ''' Writes one order line the way the program stores it: the file name pads table and line to
    ''' four digits, and the eight lines are table, line, dish, quantity, price, date, time and an
    ''' empty note. Escribe registers the file, so Dispose removes it.
    ''' </summary>
    Private Sub EscribePartida(ByVal mesa As String, ByVal partida As String, ByVal platillo As String, _
                               ByVal cantidad As String, ByVal precio As String)
        Escribe("ComandasPartida_" & mesa.PadLeft(4, "0"c) & "_" & partida.PadLeft(4, "0"c) & ".txt", _
                mesa, partida, platillo, cantidad, precio, "15/12/2026", "14:35:00", "")
    End Sub

    ''' <summary>
    ''' The form writes the ticket to ReporteComandaMesa_ plus the unpadded table number. That file
    ''' is read back as the result.
    ''' </summary>
    Private Function Consulta(ByVal mesa As String) As String()
        Dim f As New ConsultaComanda
        f.Show()
        Ctl(Of ComboBox)(f, "ComboBox1").SelectedItem = mesa
        Clic(f, "Button1")
        Return File.ReadAllLines(Ruta("ReporteComandaMesa_" & mesa & ".txt"))
    End Function

    <Fact>
    Public Sub Consulta_EscribeElTicketConSubtotalIvaYTotal()
        ' Worked numbers: 3 × 45 = 135.00 and 2 × 85 = 170.00 give a subtotal of 305.00. IVA is
        ' 0.16 × 305 = 48.80, so the total is 353.80. The header line's time of 14:30:00 comes
        ' from table 1's header, not from the lines' 14:35:00.
        EscribePartida("1", "1", "Tacos", "3", "45")
        EscribePartida("1", "2", "Pozole", "2", "85")
        Dim ticket = Consulta("1")
        Assert.Equal("Mesa 1 Folio:1001 15/12/2026 14:30:00", ticket(2))
        Assert.Equal("    1 Tacos             3  45.00   135.00", ticket(5))
        Assert.Equal("    2 Pozole            2  85.00   170.00", ticket(6))
        Assert.Equal("       SubTotal                    305.00", ticket(8))
        Assert.Equal("       IVA                          48.80", ticket(9))
        Assert.Equal("       Total                       353.80", ticket(11))
        Assert.Empty(R.Mensajes)
    End Sub

    <Fact>
    Public Sub Consulta_SinCabeceraAvisaYEscribeElTicket()
        ' Table 2 has no header, so the form warns but still writes the ticket. With one item the
        ' total sits one line earlier: 45 × 1.16 = 52.20.
        EscribePartida("2", "1", "Tacos", "1", "45")
        Dim ticket = Consulta("2")
        Assert.Equal({"No existe la cabecera de la comanda para la mesa 2"}, R.Mensajes)
        Assert.Equal("       Total                        52.20", ticket(10))
    End Sub

    <Fact>
    Public Sub Consulta_CantidadInvalidaAvisaYLaPartidaValeCero()
        ' A quantity that does not parse is reported by its raw text. The ticket leaves its
        ' quantity blank and prices the line at 0.00.
        EscribePartida("1", "1", "Tacos", "abc", "45")
        Dim ticket = Consulta("1")
        Assert.Equal({"cantidad invalida leida del archivo abc"}, R.Mensajes)
        Assert.Equal("    1 Tacos                45.00     0.00", ticket(5))
        Assert.Equal("       SubTotal                      0.00", ticket(7))
    End Sub

    <Fact>
    Public Sub BuscarComanda_SeleccionaLaMesaDeLaCabeceraOAvisaSiEstaVacia()
        ' The header is an empty file, so it exists but has no lines. The Open dialog is answered
        ' with R.Archivo.
        Escribe("Comandas_0003.txt")
        Dim f As New ConsultaComanda
        f.Show()
        R.Archivo = Ruta("Comandas_0001.txt")
        Clic(f, "button4")
        Assert.Equal("1", Ctl(Of ComboBox)(f, "ComboBox1").SelectedItem)
        R.Archivo = Ruta("Comandas_0003.txt")
        Clic(f, "button4")
        Assert.Equal({"No existe el registro"}, R.Mensajes)
    End Sub

    <Fact>
    Public Sub ConsultaComandaDePartidas_HaceElTicketDeLaMesaAlAbrir()
        EscribePartida("1", "1", "Enchiladas", "2", "70")
        ' Button8 on the order-lines form builds the ticket of the table it shows: 2 × 70 =
        ' 140.00. The line's position is not fixed, so any line may match.
        EnPartidas("1", Sub(f) Clic(f, "Button8"))
        Assert.Contains("    1 Enchiladas        2  70.00   140.00", File.ReadAllLines(Ruta("ReporteComandaMesa_1.txt")))
    End Sub
End Class
