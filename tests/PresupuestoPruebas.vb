''' <summary>
''' The budget of dishes priced from their recipes, through presupuesto.
''' </summary>
Public Class PresupuestoPruebas
    Inherits Prueba

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh form. Prueba.Dispose
    ''' disposes it with the other open forms.
    ''' </summary>
    Private f As New presupuesto

    ''' <summary>Puts the quantity, then the dish, in a row, as a user does.</summary>
    Private Sub Fila(ByVal n As Integer, ByVal platillo As String, ByVal cantidad As String)
        ' The quantity goes in before the dish, because choosing the dish is what fills the row's
        ' cost at once.
        f.Controls("TextBox" & n).Text = cantidad
        Ctl(Of ComboBox)(f, "ComboBox" & n).SelectedItem = platillo
    End Sub

    Private Function Precio(ByVal n As Integer) As String
        Return f.Controls("Label" & n).Text
    End Function

    <Fact>
    Public Sub ElegirPlatilloOSalirDeLaCantidad_MuestraElCostoDeLaFila()
        f.Show()
        ' Ten tacos cost 275.00, or 27.50 each. Leaving the quantity box recalculates the row, so
        ' 4 × 27.50 = 110.00. An empty or non-numeric quantity shows 0.00.
        Fila(1, "Tacos", "10")
        Assert.Equal("   275.00", Precio(1))
        f.Controls("TextBox1").Focus()
        f.Controls("TextBox1").Text = "4"
        f.Controls("TextBox2").Focus()
        Assert.Equal("   110.00", Precio(1))
        Fila(2, "Pozole", "")
        Assert.Equal("     0.00", Precio(2))
        Fila(3, "Pozole", "dos")
        Assert.Equal("     0.00", Precio(3))
    End Sub

    <Fact>
    Public Sub CalcularTotal_SumaLasFilas()
        f.Show()
        Fila(1, "Tacos", "10")
        Fila(2, "Enchiladas", "2")
        ' Label14 is expected to hold 336.80 for the Tacos row (275.00) together with the
        ' Enchiladas row.
        Clic(f, "Button2")
        Assert.Equal("   336.80", f.Controls("Label14").Text)
    End Sub

    <Fact>
    Public Sub Requerimientos_EscribeElPresupuestoYLosIngredientes()
        f.Show()
        Fila(1, "Tacos", "10")
        Fila(2, "Pozole", "2")
        Clic(f, "Button1")
        ' Worked numbers: 275.00 + 74.00 = 349.00, IVA is 0.16 × 349 = 55.84, and the total is
        ' 404.84. In the requirements, each ingredient quantity is multiplied by the row's count:
        ' 10 × 0.150 = 1.50 and 2 × 0.250 = 0.50. Emptying the Pozole quantity drops that row to
        ' 0.00 and the subtotal to 275.00.
        Dim presupuesto = File.ReadAllLines(Ruta("ReportePresupuesto.txt"))
        Assert.Equal("    1 Tacos            10          275.00", presupuesto(5))
        Assert.Equal("    2 Pozole            2           74.00", presupuesto(6))
        Assert.Equal("       SubTotal                    349.00", presupuesto(18))
        Assert.Equal("       IVA                          55.84", presupuesto(19))
        Assert.Equal("       Total                       404.84", presupuesto(21))
        Dim requerimientos = File.ReadAllLines(Ruta("ReporteRequerimentos.txt"))
        Assert.Equal("    2 Cerdo                 0.150            1.50", requerimientos(9))
        Assert.Equal("    2 Cerdo                 0.250            0.50", requerimientos(17))
        f.Controls("TextBox2").Text = ""
        Clic(f, "Button1")
        presupuesto = File.ReadAllLines(Ruta("ReportePresupuesto.txt"))
        Assert.Equal("    2 Pozole                         0.00", presupuesto(6))
        Assert.Equal("       SubTotal                    275.00", presupuesto(18))
    End Sub

    <Fact>
    Public Sub IngredienteSinRegistro_AvisaYLaFilaValeCero()
        ' Both files go through Escribe, so Dispose removes them. The recipe names an ingredient
        ' with no record, so the warning names the recipe file and the row shows 0.00.
        Escribe("Platillos_Sopa.txt", "descripcion=Sopa de fideo", "precio=30")
        Escribe("Receta_Ingrediente_Sopa_0001.txt", "Sopa", "Fideo", "0.100")
        f.Show()
        Fila(1, "Sopa", "2")
        Assert.Equal({"Archivo de entrada no encontrado .\Receta_Ingrediente_Sopa_0001.txt"}, R.Mensajes)
        Assert.Equal("     0.00", Precio(1))
    End Sub
End Class
