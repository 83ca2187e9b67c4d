''' <summary>The start's data file and the Access stand-in, through ConexionBD as the parts use it.</summary>
Public Class BasePruebas
    <Fact>
    Public Sub ElInicioCreaLaBaseDesdeElEsquemaYLaAbre()
        Dim ruta = ConexionBD.RutaBaseDatos()
        IO.File.Delete(ruta)
        Using f = TPV.Inicio.AbrirParte("CondicionesUso")
            Assert.True(IO.File.Exists(ruta))
        End Using
        Dim bd = ConexionBD.AbrirConexion()
        Assert.Equal(ConnectionState.Open, bd._conexion.State)
        Assert.Equal("es", bd.ConsultaBD_DataTable("SELECT Idioma FROM UltimaConexion").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub UnArchivoQueNoExisteNoSeAbre()
        Dim cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades("/tmp/no-existe.mdb"))
        Assert.Throws(Of IO.FileNotFoundException)(Sub() cn.Open())
    End Sub

    <Fact>
    Public Sub ElSqlDeAccessSeTraduce()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("CREATE TABLE Prueba (Id COUNTER PRIMARY KEY, Nombre TEXT(50), Fecha DATETIME, Activo BIT, Importe CURRENCY)")
        Assert.Equal(1, bd.GrabacionBD("INSERT INTO Prueba (Nombre, Fecha, Activo, Importe) VALUES (""Ana"", #12/31/2026#, True, 10.5)"))
        bd.GrabacionBD("INSERT INTO Prueba (Nombre, Fecha, Activo, Importe) VALUES ('Luis', #1/15/2026 10:30:00#, False, 3)")
        Dim r = bd.ConsultaBD("SELECT TOP 1 Nombre & '-' & Year(Fecha) AS Texto, Fecha, Activo, IIf(Importe > 5, 'alto', 'bajo') AS Nivel FROM Prueba WHERE Fecha > #6/1/2026# ORDER BY Id")
        Assert.True(r.Read())
        Assert.Equal("Ana-2026", r("Texto"))
        Assert.Equal(New Date(2026, 12, 31), r("Fecha"))
        Assert.Equal(True, r("Activo"))
        Assert.Equal("alto", r("Nivel"))
        Assert.False(r.Read())
        Assert.Equal(2, bd.GrabacionBD("Delete * from Prueba"))
    End Sub

    <Fact>
    Public Sub ElAdaptadorGuardaLasFilasConSuConstructorDeComandos()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("CREATE TABLE Prueba (Id COUNTER PRIMARY KEY, Nombre TEXT(50), Fecha DATETIME)")
        Dim da As New OleDbDataAdapter("Select * from Prueba", bd._conexion)
        Dim cb As New OleDbCommandBuilder(da)
        Dim t As New DataTable()
        da.Fill(t)
        t.Rows.Add(Nothing, "Eva", New Date(2026, 3, 4))
        da.Update(t)
        Dim t2 As New DataTable()
        da.Fill(t2)
        t2.Rows(0)("Nombre") = "Eva María"
        da.Update(t2)
        Dim leida = bd.ConsultaBD_DataTable("SELECT Nombre, Fecha FROM Prueba")
        Assert.Equal("Eva María", leida.Rows(0)("Nombre"))
        Assert.Equal(New Date(2026, 3, 4), leida.Rows(0)("Fecha"))
    End Sub

    <Fact>
    Public Sub LasEscriturasLocalesAceptanLasFormasDeSusLlamadas()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("CREATE TABLE Prueba (Codigo LONG, Nombre TEXT(50))")
        bd.Insert_BD_Local("Prueba", "Codigo=1, Nombre='a, b',", "", False, "")
        bd.Insert_BD_Local("Prueba", "2, 'c', ", "", False, "")
        bd.Insert_BD_Local("Prueba", "VALUES (3, 'd')", "", False, "")
        bd.Insert_BD_Local("", "INSERT INTO Prueba (Codigo, Nombre) VALUES (4, 'e')", "", False, "")
        bd.Update_BD_Local("Prueba", "Nombre = 'x';", "", False, "Codigo=2", False, "", "", "", 0)
        bd.Delete_BD_Local("Prueba", "", False, "Where Codigo = 3")
        Dim t = bd.ConsultaBD_DataTable("SELECT Codigo, Nombre FROM Prueba ORDER BY Codigo")
        Assert.Equal({"1a, b", "2x", "4e"}, t.Rows.Cast(Of DataRow).Select(Function(f) f(0) & f(1)).ToArray())
        bd.GenerarIncidencia("Venta", "Anulada", "", "", TipoIncidenciasUrgencia.Media, 7, "detalle")
        Assert.Equal(7, CInt(bd.ConsultaBD_DataTable("SELECT CodEmpleado FROM Incidencias").Rows(0)(0)))
    End Sub
End Class
