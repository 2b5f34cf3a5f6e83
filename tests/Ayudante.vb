Imports System.Reflection

''' <summary>
''' What the tests share: the program folder, a form's controls by name, and the form that
''' PartidasComanda.Inicia shows modally, driven from a timer.
''' </summary>
Public Module Ayudante
    Public Function Ruta(ByVal nombre As String) As String
        Return Path.Combine(Application.StartupPath, nombre)
    End Function

    Public Function Ctl(Of T As Control)(ByVal f As Form, ByVal nombre As String) As T
        Return CType(f.Controls(nombre), T)
    End Function

    Public Sub Clic(ByVal f As Form, ByVal nombre As String)
        Ctl(Of Button)(f, nombre).PerformClick()
    End Sub

    Public Function Todos(ByVal c As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each hijo As Control In c.Controls
            lista.Add(hijo)
            lista.AddRange(Todos(hijo))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' Opens a PartidasComanda through Inicia, as the program does; once it is shown, a timer runs
    ''' pasos and closes it. A failure inside pasos is thrown again here.
    ''' </summary>
    Public Sub EnPartidas(ByVal mesa As String, ByVal pasos As Action(Of PartidasComanda))
        Dim f As New PartidasComanda
        Dim falla As Exception = Nothing
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler f.Shown, Sub() reloj.Start()
        AddHandler reloj.Tick, Sub()
                                   reloj.Stop()
                                   Try
                                       pasos(f)
                                   Catch ex As Exception
                                       falla = ex
                                   End Try
                                   If Not f.IsDisposed Then f.Close()
                               End Sub
        f.Inicia(mesa)
        reloj.Dispose()
        f.Dispose()
        If falla IsNot Nothing Then Throw New Exception(falla.Message, falla)
    End Sub
End Module

''' <summary>
''' Answers from a timer the message boxes and the Open dialog that the forms show, and keeps the
''' messages' texts.
''' </summary>
Public Class Respondedor
    Implements IDisposable

    Public ReadOnly Mensajes As New List(Of String)
    ''' <summary>The button that answers a Yes/No question.</summary>
    Public Respuesta As String = "Yes"
    ''' <summary>The file chosen in the Open dialog.</summary>
    Public Archivo As String
    Private WithEvents reloj As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub reloj_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles reloj.Tick
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Not f.Visible Then Continue For
            Dim c = Todos(f)
            If f.GetType.Name = "MessageBoxForm" Then
                c.OfType(Of Button).First(Function(b) b.Text = "OK" OrElse b.Text = Respuesta).PerformClick()
                If f.DialogResult <> DialogResult.None Then
                    Mensajes.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                End If
            ElseIf f.GetType.Name = "DialogForm" Then
                Dim etiqueta = c.OfType(Of Label).First(Function(l) l.Text = "File name:")
                c.OfType(Of ComboBox).First(Function(x) x.Parent Is etiqueta.Parent AndAlso Math.Abs(x.Top - etiqueta.Top) < 12).Text = Archivo
                c.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        reloj.Dispose()
    End Sub
End Class

''' <summary>
''' A test that answers the forms' windows, and that removes at its end the order lines and
''' reports that the program wrote, the files it wrote itself, and the forms left open.
''' </summary>
Public MustInherit Class Prueba
    Implements IDisposable

    Protected ReadOnly R As New Respondedor
    Private ReadOnly escritos As New List(Of String) From {"ComandasPartida_*.txt", "Reporte*.txt"}

    Protected Sub Escribe(ByVal nombre As String, ByVal ParamArray lineas() As String)
        escritos.Add(nombre)
        File.WriteAllLines(Ruta(nombre), lineas)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            f.Dispose()
        Next
        R.Dispose()
        For Each patron In escritos
            For Each archivo In Directory.GetFiles(Application.StartupPath, patron)
                File.Delete(archivo)
            Next
        Next
    End Sub
End Class
