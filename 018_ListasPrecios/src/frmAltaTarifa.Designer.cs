namespace ListasPrecios
{
    public partial class frmAltaTarifa : global::System.Windows.Forms.Form
    {
        public frmAltaTarifa(long codTarifa)
        {
            this.Load += new global::System.EventHandler(this.c3794c7ed0ffbb96a6be1cfd3e68cbc75);
            this.Shown += new global::System.EventHandler(this.ce9b4c8617f2c6ba3dead9f9f1285d6bc);
            this.ce90ad0f70b12ffa56399db3a0f94afa1 = new global::System.Windows.Forms.BindingSource();
            this.lanzarPrincipal();
            this.c7e4c7750496193cf52a805a2a6af2228 = codTarifa;
        }

        public void lanzarPrincipal()
        {
            this.c98ace8eb0e838e49a68d3f51af55b426();
            A.ce8c856690701f64832462bbc5287cfcc.cd2965f9587991264464a2c52eaa7cb7d = new Utilidades.Colorear(A.ce8c856690701f64832462bbc5287cfcc.c16ddb025bab8dd7bed06e7bc6ff5b905, A.ce8c856690701f64832462bbc5287cfcc.c15b4880dfa85a9a37665ac210beea30f, A.ce8c856690701f64832462bbc5287cfcc.c11f2a664e08cfb0fc71385b86c2bdddf, global::System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(150) + this.GetType().ToString());
            global::Utilidades.Colorear colorear = A.ce8c856690701f64832462bbc5287cfcc.cd2965f9587991264464a2c52eaa7cb7d;
            global::System.Windows.Forms.Form formulario = (global::System.Windows.Forms.Form)(this);
            colorear.ColorearFormulario(ref formulario);
            A.ce8c856690701f64832462bbc5287cfcc.c010df4054a3440f976116b4e82a67aac.ObtenerDimensiones(ref this.c33a8c433d046ab22a25aa443f4f16d31, ref this.c50e2dff3001f4176618c83ff9f5cab25);
            A.ce8c856690701f64832462bbc5287cfcc.c010df4054a3440f976116b4e82a67aac.CambiarTamaño((global::System.Windows.Forms.Form)this, this.Width, this.Height, this.c33a8c433d046ab22a25aa443f4f16d31, this.c50e2dff3001f4176618c83ff9f5cab25, A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(0) != 0);
            c33a8c433d046ab22a25aa443f4f16d31 = this.Width;
            c50e2dff3001f4176618c83ff9f5cab25 = this.Height;
            this.traducirFormulario();
            this.frProductos.Location = this.frHijo.Location;
        }

        private void traducirFormulario()
        {
            if ((uint)global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(A.ce8c856690701f64832462bbc5287cfcc.c1f0f05b2cad43004687908cb6a642499, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(153), A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(4) != 0) > (uint)A.c6cce473baeeae476c9cb7a06e78e132a.cd6d6f34d2c82c9c9b04e8336c1ee6609(8))
            {
                A.ce8c856690701f64832462bbc5287cfcc.c6c18eb4ed9f9fd842a667463ed4d3d1a = new Utilidades.Idiomas();
                global::Utilidades.Idiomas idiomas = A.ce8c856690701f64832462bbc5287cfcc.c6c18eb4ed9f9fd842a667463ed4d3d1a;
                global::System.Data.OleDb.OleDbConnection conexion = A.ce8c856690701f64832462bbc5287cfcc.c16ddb025bab8dd7bed06e7bc6ff5b905;
                global::System.Windows.Forms.Form formulario = (global::System.Windows.Forms.Form)(this);
                idiomas.TraducirFormulario(conexion, ref formulario);
            }
        }
    }
}
