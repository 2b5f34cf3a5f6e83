''' <summary>
''' The lines of a table's order, through PartidasComanda opened by Inicia.
''' </summary>
Public Class PartidasComandaPruebas
    Inherits Prueba

    Private Shared Function Combo(ByVal f As Form, ByVal nombre As String) As ComboBox
        Return Ctl(Of ComboBox)(f, nombre)
    End Function

    ''' <summary>Sets table and line number, and the dish and quantity where they are given.</summary>
    Private Shared Sub Panel(ByVal f As Form, ByVal mesa As String, ByVal partida As String, _
                             Optional ByVal platillo As String = Nothing, Optional ByVal cantidad As String = Nothing)
        ' Table comes first and line second. Dish and quantity are left untouched when not given,
        ' so a read can be checked afterwards.
        Combo(f, "ComboBox4").SelectedItem = mesa
        Combo(f, "ComboBox1").SelectedItem = partida
        If platillo IsNot Nothing Then Combo(f, "ComboBox2").SelectedItem = platillo
        If cantidad IsNot Nothing Then Combo(f, "ComboBox3").SelectedItem = cantidad
    End Sub

    ''' <summary>
    ''' Saves through button1 with a quantity of 1. Each saved file matches the ComandasPartida_*
    ''' pattern that Dispose deletes.
    ''' </summary>
    Private Shared Sub Guarda(ByVal f As Form, ByVal mesa As String, ByVal partida As String, ByVal platillo As String)
        Panel(f, mesa, partida, platillo, "1")
        Clic(f, "button1")
    End Sub

    ''' <summary>
    ''' Compares selected items. The lists start with a blank item, so "" means the blank entry is
    ''' selected.
    ''' </summary>
    Private Shared Sub AssertPanel(ByVal f As Form, ByVal mesa As String, ByVal partida As String, ByVal platillo As String)
        Assert.Equal(mesa, Combo(f, "ComboBox4").SelectedItem)
        Assert.Equal(partida, Combo(f, "ComboBox1").SelectedItem)
        Assert.Equal(platillo, Combo(f, "ComboBox2").SelectedItem)
    End Sub

    Private Shared Function Items(ByVal f As Form, ByVal nombre As String) As String()
        Return Combo(f, nombre).Items.Cast(Of String).ToArray
    End Function

    <Fact>
    Public Sub Inicia_LlenaLasListasYPreseleccionaLaMesa()
        EnPartidas("2", Sub(f)
                            ' Tables and dishes come in ordinal key order after a blank item. Line
                            ' numbers are blank plus 1 to 100, while quantities run from 0 to 100
                            ' with no blank. The table passed to Inicia is preselected.
                            Assert.Equal({"", "1", "2", "3"}, Items(f, "ComboBox4"))
                            Assert.Equal({"", "Enchiladas", "Pozole", "Tacos"}, Items(f, "ComboBox2"))
                            Assert.Equal({""}.Concat(Enumerable.Range(1, 100).Select(Function(i) i.ToString)), Items(f, "ComboBox1"))
                            Assert.Equal(Enumerable.Range(0, 101).Select(Function(i) i.ToString), Items(f, "ComboBox3"))
                            Assert.Equal("2", Combo(f, "ComboBox4").SelectedItem)
                        End Sub)
    End Sub

    <Fact>
    Public Sub ElegirPlatillo_MuestraSuPrecioYDescripcion()
        EnPartidas("1", Sub(f)
                            ' Choosing a dish fills the price box and the description label from
                            ' the dish's record.
                            Combo(f, "ComboBox2").SelectedItem = "Pozole"
                            Assert.Equal("85", f.Controls("TextBox1").Text)
                            Assert.Equal("Pozole rojo", f.Controls("Label1").Text)
                        End Sub)
    End Sub

    <Fact>
    Public Sub AgregarPartida_ProponeLaSiguienteDeLaMesaSinContarOtrasMesas()
        EnPartidas("", Sub(f)
                           Guarda(f, "1", "1", "Tacos")
                           Guarda(f, "1", "2", "Tacos")
                           Guarda(f, "2", "1", "Tacos")
                           Combo(f, "ComboBox4").SelectedItem = "2"
                           Clic(f, "Button7")
                           AssertPanel(f, "2", "2", "")
                           Combo(f, "ComboBox4").SelectedItem = "3"
                           Clic(f, "Button7")
                           Assert.Equal("1", Combo(f, "ComboBox1").SelectedItem)
                           Guarda(f, "3", "2", "Tacos")
                           Combo(f, "ComboBox4").SelectedItem = "3"
                           Clic(f, "Button7")
                           Assert.Equal("3", Combo(f, "ComboBox1").SelectedItem)
                           Combo(f, "ComboBox4").SelectedItem = ""
                           Clic(f, "Button7")
                       End Sub)
        Assert.Equal("Seleccione una Mesa", R.Mensajes.Last)
    End Sub

    <Fact>
    Public Sub Aceptar_GuardaLaPartidaEnOchoLineas()
        EnPartidas("1", Sub(f)
                            Panel(f, "1", "12", "Tacos", "3")
                            f.Controls("TextBox5").Text = "Sin cebolla"
                            Clic(f, "button1")
                        End Sub)
        Dim lineas = File.ReadAllLines(Ruta("ComandasPartida_0001_0012.txt"))
        Assert.Equal({"1", "12", "Tacos", "3", "45"}, lineas.Take(5))
        Assert.Equal(Date.Today.ToShortDateString, lineas(5))
        Assert.Equal("Sin cebolla", lineas(7))
        Assert.Equal(8, lineas.Length)
        Assert.Contains("Registro grabado mesa 1 partida 12", R.Mensajes)
    End Sub

    <Fact>
    Public Sub Leer_CargaLaPartidaOAvisaQueNoExiste()
        EnPartidas("1", Sub(f)
                            ' A read restores dish, quantity, price, description and note. A
                            ' missing line is reported with its full path, so only the message's
                            ' start and end are checked.
                            Panel(f, "1", "1", "Pozole", "3")
                            f.Controls("TextBox5").Text = "Picante"
                            Clic(f, "button1")
                            Panel(f, "1", "1")
                            Clic(f, "button3")
                            AssertPanel(f, "1", "1", "Pozole")
                            Assert.Equal("3", Combo(f, "ComboBox3").SelectedItem)
                            Assert.Equal("85", f.Controls("TextBox1").Text)
                            Assert.Equal("Pozole rojo", f.Controls("Label1").Text)
                            Assert.Equal("Picante", f.Controls("TextBox5").Text)
                            Panel(f, "1", "9")
                            Clic(f, "button3")
                        End Sub)
        Assert.Contains(R.Mensajes, Function(m) m.StartsWith("Archivo de entrada no encontrado ") AndAlso m.EndsWith("ComandasPartida_0001_0009.txt"))
    End Sub

    <Fact>
    Public Sub Siguiente_PasaALaOtraMesaYVuelveAlPrincipio()
        EnPartidas("1", Sub(f)
                            ' Next follows the padded key order across tables. From 1/2 it goes to
                            ' 0002_0001, and after the last key it returns to the first.
                            Guarda(f, "1", "1", "Tacos")
                            Guarda(f, "1", "2", "Pozole")
                            Guarda(f, "2", "1", "Enchiladas")
                            Panel(f, "1", "2")
                            Clic(f, "button6")
                            AssertPanel(f, "2", "1", "Enchiladas")
                            Clic(f, "button6")
                            AssertPanel(f, "1", "1", "Tacos")
                        End Sub)
    End Sub

    <Fact>
    Public Sub Siguiente_VeLaPartidaGuardadaDespuesDeCargarLaLista()
        EnPartidas("1", Sub(f)
                            Guarda(f, "1", "1", "Tacos")
                            Guarda(f, "2", "1", "Enchiladas")
                            Panel(f, "1", "1")
                            Clic(f, "button6")
                            Guarda(f, "1", "2", "Pozole")
                            Panel(f, "1", "1")
                            Clic(f, "button6")
                            AssertPanel(f, "1", "2", "Pozole")
                        End Sub)
    End Sub

    <Fact>
    Public Sub BuscarMesaYBuscarPartida_CarganLaPartidaElegida()
        ' Set before the form opens, because both searches show the Open dialog and the timer
        ' answers it with this file. Button9 with a blank table only warns.
        R.Archivo = Ruta("ComandasPartida_0002_0004.txt")
        EnPartidas("", Sub(f)
                           Guarda(f, "2", "4", "Enchiladas")
                           Clic(f, "button4")
                           AssertPanel(f, "2", "4", "Enchiladas")
                           Clic(f, "Button9")
                           AssertPanel(f, "2", "4", "Enchiladas")
                           Combo(f, "ComboBox4").SelectedItem = ""
                           Clic(f, "Button9")
                       End Sub)
        Assert.Equal("Seleccione una Mesa", R.Mensajes.Last)
    End Sub

    <Fact>
    Public Sub Cancelar_CierraLaVentana()
        EnPartidas("", Sub(f)
                           ' EnPartidas checks IsDisposed before closing, so a form that closes
                           ' itself is not closed twice.
                           Clic(f, "button2")
                           Assert.True(f.IsDisposed)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Borrar_EliminaSoloSiSeConfirma()
        Dim archivo = Ruta("ComandasPartida_0001_0005.txt")
        EnPartidas("1", Sub(f)
                            Guarda(f, "1", "5", "Tacos")
                            Panel(f, "1", "5")
                            R.Respuesta = "No"
                            Clic(f, "button5")
                            Assert.True(File.Exists(archivo))
                            R.Respuesta = "Yes"
                            Clic(f, "button5")
                            Assert.False(File.Exists(archivo))
                            AssertPanel(f, "", "", "")
                            Panel(f, "1", "6")
                            Clic(f, "button5")
                        End Sub)
        Assert.Contains(R.Mensajes, Function(m) m.StartsWith("Error al abrir el archivo(") AndAlso m.EndsWith("ComandasPartida_0001_0006.txt)"))
    End Sub

    <Fact>
    Public Sub Precio_LaNuevaTomaElDelPlatilloYLaExistenteConservaElSuyo()
        Dim archivo = Ruta("ComandasPartida_0001_0001.txt")
        EnPartidas("1", Sub(f)
                            ' For a new line the typed 99 is ignored and the dish's 45 is stored.
                            ' An existing line, once read, keeps an edited price of 50, and
                            ' reading it again shows 50. Index 4 is the price line.
                            Panel(f, "1", "1", "Tacos", "2")
                            f.Controls("TextBox1").Text = "99"
                            Clic(f, "button1")
                            Assert.Equal("45", File.ReadAllLines(archivo)(4))
                            Panel(f, "1", "1")
                            Clic(f, "button3")
                            f.Controls("TextBox1").Text = "50"
                            Clic(f, "button1")
                            Assert.Equal("50", File.ReadAllLines(archivo)(4))
                            Panel(f, "1", "1")
                            Clic(f, "button3")
                            Assert.Equal("50", f.Controls("TextBox1").Text)
                        End Sub)
    End Sub
End Class
