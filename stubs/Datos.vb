' Part of the AFIP stubs: the parameter tables that the replacement services answer from, read
' from datos/tablas.txt. A line "[Table] Field;Field;..." opens a table and names its columns;
' each line below it is one row, its values in that order, written with a decimal point. Lines
' that begin with # are comments.

''' <summary>
''' Reads the tables of tablas.txt into 002's own types.
''' </summary>
Public Class Datos

    Public ReadOnly Carpeta As String
    Private ReadOnly tablas As New Dictionary(Of String, List(Of String()))

    Public Sub New(ByVal cCarpeta As String)
        Me.Carpeta = cCarpeta
        Dim filas As List(Of String()) = Nothing
        For Each cLinea As String In File.ReadAllLines(Path.Combine(cCarpeta, "tablas.txt"))
            If cLinea.StartsWith("[") Then
                filas = New List(Of String())
                Me.tablas(cLinea.Substring(1, cLinea.IndexOf("]") - 1)) = filas
                filas.Add(cLinea.Substring(cLinea.IndexOf("]") + 1).Trim.Split(";"c))
            ElseIf cLinea.Trim <> "" AndAlso Not cLinea.StartsWith("#") Then
                filas.Add(cLinea.Split(";"c))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The rows of the table named after T, each as a T with the columns' properties set.
    ''' </summary>
    Public Function Filas(Of T As New)() As T()
        Dim tabla As List(Of String()) = Me.tablas(GetType(T).Name)
        Dim resultado As New List(Of T)
        For nFila As Integer = 1 To tabla.Count - 1
            Dim fila As New T
            For nCol As Integer = 0 To tabla(0).Length - 1
                Dim propiedad As Reflection.PropertyInfo = GetType(T).GetProperty(tabla(0)(nCol))
                propiedad.SetValue(fila, Convert.ChangeType(tabla(nFila)(nCol), propiedad.PropertyType, CultureInfo.InvariantCulture), Nothing)
            Next
            resultado.Add(fila)
        Next
        Return resultado.ToArray
    End Function

End Class
