Imports Utilidades

Public Class BonosPruebas

    <Fact>
    Public Sub Explorar()
        Dim bd = Base.Nueva()
        bd.GrabacionBD("INSERT INTO PACK (codigo, nombre, importe_servicio, Precio) VALUES (1, 'Pack relax', 40, 21)")
        bd.GrabacionBD("INSERT INTO clientes (codigo, nombre, apellidos) VALUES (3, 'Ana', 'Ruiz')")
        bd.GrabacionBD("INSERT INTO GBEMPL (EMPEMP, COEMP, CHST0, NOMBRE) VALUES (1, 1, 'A', 'Eva')")
        bd.GrabacionBD("INSERT INTO empleados (nombre, activo, EmpleadoID, NIF) VALUES ('Luis', True, 4, '1X')")
        bd.GrabacionBD("INSERT INTO bono_medio (id_bono_medio, estado) VALUES (10, '0')")
        AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine("THREADEX " & e.Exception.GetType().Name & ": " & e.Exception.Message & " @ " & e.Exception.StackTrace.Split(vbLf(0)).FirstOrDefault(Function(l) l.Contains("Bonos.")))
        Dim m = TPV.Inicio.AbrirParte("BonosTPV") : m.Show() : Application.DoEvents()
        Console.WriteLine("TPV menu visible " & m.Visible & " disposed " & m.IsDisposed)
        For Each f As Form In {New Bonos.frm_VenderBono("PACK", 1, 3, "Ana"), New Bonos.frm_DevolucionBono("PACK", 10), New Bonos.frm_EliminacionBono("PACK", 10)}
            Console.WriteLine("== " & f.Name)
            f.Show() : Application.DoEvents()
            Console.WriteLine(f.Name & " visible " & f.Visible & " size " & f.Size.ToString())
            f.Close()
        Next
        m.Close()
    End Sub
End Class
