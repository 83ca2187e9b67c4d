'------------------------------------------------------------------------------
' The strongly typed access to the part's resources (My Project/Resources.resx), as the resource
' designer writes it: one String property per name that frmTestimonio reads.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Asistencia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Academica() As String
            Get
                Return ResourceManager.GetString("Academica", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Antiguo() As String
            Get
                Return ResourceManager.GetString("Antiguo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Barra() As String
            Get
                Return ResourceManager.GetString("Barra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bd_accD() As String
            Get
                Return ResourceManager.GetString("Bd_accD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bd_accessD() As String
            Get
                Return ResourceManager.GetString("Bd_accessD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CadenaConexion() As String
            Get
                Return ResourceManager.GetString("CadenaConexion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Disco() As String
            Get
                Return ResourceManager.GetString("Disco", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmailEmpresa() As String
            Get
                Return ResourceManager.GetString("EmailEmpresa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmpresaNom() As String
            Get
                Return ResourceManager.GetString("EmpresaNom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Est() As String
            Get
                Return ResourceManager.GetString("Est", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Evento() As String
            Get
                Return ResourceManager.GetString("Evento", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ex() As String
            Get
                Return ResourceManager.GetString("Ex", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FondoDe() As String
            Get
                Return ResourceManager.GetString("FondoDe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlAutoriza() As String
            Get
                Return ResourceManager.GetString("HtmlAutoriza", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlBaseDatos() As String
            Get
                Return ResourceManager.GetString("HtmlBaseDatos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlBaseDatos2() As String
            Get
                Return ResourceManager.GetString("HtmlBaseDatos2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlCaducidad() As String
            Get
                Return ResourceManager.GetString("HtmlCaducidad", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlConsulta() As String
            Get
                Return ResourceManager.GetString("HtmlConsulta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlDirectorios() As String
            Get
                Return ResourceManager.GetString("HtmlDirectorios", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlDisco() As String
            Get
                Return ResourceManager.GetString("HtmlDisco", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlEmail() As String
            Get
                Return ResourceManager.GetString("HtmlEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlEmpleados() As String
            Get
                Return ResourceManager.GetString("HtmlEmpleados", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlEmpresaBD() As String
            Get
                Return ResourceManager.GetString("HtmlEmpresaBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlFecha() As String
            Get
                Return ResourceManager.GetString("HtmlFecha", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlFin() As String
            Get
                Return ResourceManager.GetString("HtmlFin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlInicio() As String
            Get
                Return ResourceManager.GetString("HtmlInicio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlLicencia() As String
            Get
                Return ResourceManager.GetString("HtmlLicencia", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlPais() As String
            Get
                Return ResourceManager.GetString("HtmlPais", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HtmlProcesador() As String
            Get
                Return ResourceManager.GetString("HtmlProcesador", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Idioma() As String
            Get
                Return ResourceManager.GetString("Idioma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ind() As String
            Get
                Return ResourceManager.GetString("Ind", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Indefinida() As String
            Get
                Return ResourceManager.GetString("Indefinida", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ir() As String
            Get
                Return ResourceManager.GetString("Ir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MU() As String
            Get
                Return ResourceManager.GetString("MU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModuloTestimonio() As String
            Get
                Return ResourceManager.GetString("ModuloTestimonio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgActualizador() As String
            Get
                Return ResourceManager.GetString("MsgActualizador", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgConex() As String
            Get
                Return ResourceManager.GetString("MsgConex", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoMant() As String
            Get
                Return ResourceManager.GetString("NoMant", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NomEmpresaConex() As String
            Get
                Return ResourceManager.GetString("NomEmpresaConex", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NombreBDAntiguo() As String
            Get
                Return ResourceManager.GetString("NombreBDAntiguo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NumDirectorios() As String
            Get
                Return ResourceManager.GetString("NumDirectorios", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NumEmpleados() As String
            Get
                Return ResourceManager.GetString("NumEmpleados", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Par() As String
            Get
                Return ResourceManager.GetString("Par", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PermanenteMayus() As String
            Get
                Return ResourceManager.GetString("PermanenteMayus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PingWeb() As String
            Get
                Return ResourceManager.GetString("PingWeb", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrefijoNuevo() As String
            Get
                Return ResourceManager.GetString("PrefijoNuevo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Reflexion() As String
            Get
                Return ResourceManager.GetString("Reflexion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelDatconexEmp() As String
            Get
                Return ResourceManager.GetString("SelDatconexEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelDiscoEmp() As String
            Get
                Return ResourceManager.GetString("SelDiscoEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelIdiomaEmpresa() As String
            Get
                Return ResourceManager.GetString("SelIdiomaEmpresa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelNombreEmp() As String
            Get
                Return ResourceManager.GetString("SelNombreEmp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelNumDirectorios() As String
            Get
                Return ResourceManager.GetString("SelNumDirectorios", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelNumEmpleados() As String
            Get
                Return ResourceManager.GetString("SelNumEmpleados", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SelectEmailEmpresa() As String
            Get
                Return ResourceManager.GetString("SelectEmailEmpresa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SeparadorExtension() As String
            Get
                Return ResourceManager.GetString("SeparadorExtension", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SerInferior() As String
            Get
                Return ResourceManager.GetString("SerInferior", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SinLic() As String
            Get
                Return ResourceManager.GetString("SinLic", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StrCadenaAccesoP() As String
            Get
                Return ResourceManager.GetString("StrCadenaAccesoP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property StrCarcteres() As String
            Get
                Return ResourceManager.GetString("StrCarcteres", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Team() As String
            Get
                Return ResourceManager.GetString("Team", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Vacio() As String
            Get
                Return ResourceManager.GetString("Vacio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WebConfigDefecto() As String
            Get
                Return ResourceManager.GetString("WebConfigDefecto", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WebConfigNuevo() As String
            Get
                Return ResourceManager.GetString("WebConfigNuevo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg_Informacion() As String
            Get
                Return ResourceManager.GetString("msg_Informacion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strAntiguo() As String
            Get
                Return ResourceManager.GetString("strAntiguo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMsgBDErrorLocalizar() As String
            Get
                Return ResourceManager.GetString("strMsgBDErrorLocalizar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNuevo() As String
            Get
                Return ResourceManager.GetString("strNuevo", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
