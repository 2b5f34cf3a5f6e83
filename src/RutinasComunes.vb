Imports System.IO
''' <summary>
''' Routines shared by the three forms. Every table is a set of text files in the program folder,
''' one record a file, named prefix, key and ".txt".
''' </summary>
Public Module RutinasComunes

    ''' <summary>
    ''' Fills Llaves(1..nLlaves) with the names, less ".txt", of the program folder's files that
    ''' start with prefijo, in ordinal order. It reads the folder again on every call.
    ''' </summary>
    Public Sub cargarArregloLlaves(ByRef llavesCargadas As Boolean, ByRef nLlaves As Integer, _
                                   ByRef Llaves() As String, ByVal prefijo As String)
        Dim archivos() As String = Directory.GetFiles(Application.StartupPath, prefijo & "*.txt")
        Array.Sort(archivos, StringComparer.Ordinal)
        nLlaves = 0
        For Each archivo As String In archivos
            If nLlaves = UBound(Llaves) Then Exit For
            nLlaves += 1
            Llaves(nLlaves) = Path.GetFileNameWithoutExtension(archivo)
        Next
        llavesCargadas = True
    End Sub

    ''' <summary>
    ''' The first key after llave; after the last key, the first; with no keys, llave itself.
    ''' </summary>
    Public Function buscarSiguienteLlave(ByVal llave As String, ByVal nLlaves As Integer, ByVal Llaves() As String) As String
        For I = 1 To nLlaves
            If String.CompareOrdinal(Llaves(I), llave) > 0 Then Return Llaves(I)
        Next
        If nLlaves > 0 Then Return Llaves(1)
        Return llave
    End Function

    ''' <summary>
    ''' Adds to the combo the key of each record of the table, without its prefix.
    ''' </summary>
    Public Sub cargaComboDeTablaAuxiliar(ByVal combo As ComboBox, ByVal tablaAuxiliar As String)
        Dim llavesCargadas As Boolean
        Dim nLlaves As Integer
        Dim Llaves(500) As String
        cargarArregloLlaves(llavesCargadas, nLlaves, Llaves, tablaAuxiliar)
        For I = 1 To nLlaves
            combo.Items.Add(Llaves(I).Substring(tablaAuxiliar.Length))
        Next
    End Sub

    ''' <summary>
    ''' Reads a record whose lines are "columna=valor" into Columnas(I) and Valores(I), from I = 1
    ''' up to the arrays' upper bound. False where the record does not exist.
    ''' </summary>
    Public Function LeePlatillo(ByVal platillo As String, ByVal ruta As String, ByVal tablaAuxiliar As String, _
                                ByRef Columnas() As String, ByRef Valores() As String) As Boolean
        Dim nombreArchivo As String = ruta & tablaAuxiliar & platillo & ".txt"
        If Not File.Exists(nombreArchivo) Then Return False
        Dim lineas() As String = File.ReadAllLines(nombreArchivo)
        For I = 1 To Math.Min(UBound(Columnas), lineas.Length)
            Dim partes() As String = lineas(I - 1).Split(New Char() {"="c}, 2)
            Columnas(I) = partes(0).Trim
            If partes.Length > 1 Then Valores(I) = partes(1).Trim
        Next
        Return True
    End Function

    ''' <summary>
    ''' The column "costo" of the ingredient's record. A missing record or value throws.
    ''' </summary>
    Public Function LeeCostoUnitarioIngrediente(ByVal ingrediente As String, ByVal ruta As String, ByVal tablaAuxiliar As String) As Single
        Dim nColumnas As Integer = 6
        Dim Columnas(nColumnas) As String
        Dim Valores(nColumnas) As String
        If Not LeePlatillo(ingrediente, ruta, tablaAuxiliar, Columnas, Valores) Then
            Throw New FileNotFoundException("No existe el ingrediente " & ingrediente)
        End If
        Return Single.Parse(Valores(Array.IndexOf(Columnas, "costo")))
    End Function

    ''' <summary>
    ''' Reads the order header of the table (prefix, table padded to four digits, ".txt"): its
    ''' eight lines go to arrPDatos(1..8) and their names to cabecera(1..8). False where the
    ''' header does not exist.
    ''' </summary>
    Public Function LeeCabeceraComanda(ByVal mesa As String, ByVal ruta As String, ByVal prefijoComandas As String, _
                                       ByRef cabecera() As String, ByRef arrPDatos() As String) As Boolean
        Dim nombres() As String = {"", "mesa", "folio", "meseroPrincipal", "meseroAuxiliar", _
                                   "numPersonas", "fecha", "hora", "observaciones"}
        Dim nombreArchivo As String = ruta & prefijoComandas & mesa.PadLeft(4, "0") & ".txt"
        If Not File.Exists(nombreArchivo) Then Return False
        Using sr As New StreamReader(nombreArchivo)
            For I = 1 To 8
                cabecera(I) = nombres(I)
                arrPDatos(I) = sr.ReadLine
            Next
        End Using
        Return True
    End Function

    ''' <summary>
    ''' The IVA rate as a fraction.
    ''' </summary>
    Public Function PorcientoIva() As Single
        Return 0.16
    End Function

End Module
