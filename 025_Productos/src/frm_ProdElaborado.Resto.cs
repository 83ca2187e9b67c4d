using System;
using System.Data.OleDb;
using System.Drawing;
using System.Windows.Forms;
using Utilidades;

namespace Productos
{
    /// <summary>
    /// The rest of the prepared product window that its Designer file calls and that is missing:
    /// its fields, its layout (no code uses a control, so it has none) and its Load and Shown
    /// handlers. Nothing of the prepared product's data is in the source: the window only sets
    /// itself up (colours, size, language) as it is built.
    /// </summary>
    public partial class frm_ProdElaborado
    {
        private static frm_ProdElaborado c4c920c32a0a4236fcca610ec869a74c3;

        private Principal c99c45498711932bb5c7c17dc8ff863ae;
        private VariablesIniciales c58d2b07892fed036f78fd1831ce8dd42;
        private bool ca7b8cba6c91d3edb9999d9623a5fcba3, c5f22581ed1d2284c4df9683d766fce69, ce8187fdbbcd2c81ce3e06648ac7c43a1;
        private int ce1d0cbd4785a8585240227742e9656f1, c0478ff9b4d2b468be3cb50249c48456f;
        private string cc594f769789dd1d6768374f8429d0b1c, c2ac3e94c3a9082d0bfc84ce123309199, cb0bd2ff60802cf34b86b1f16b6823ac1, c7c674758be26e93c39151a671e758909;
        private string c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf, c43eaf6be8e833062c6cc0ac74d442551, c1f0f05b2cad43004687908cb6a642499;
        private BindingSource ce90ad0f70b12ffa56399db3a0f94afa1;
        private OleDbConnection c16ddb025bab8dd7bed06e7bc6ff5b905;
        private Redimensionar c010df4054a3440f976116b4e82a67aac;
        private Colorear cd2965f9587991264464a2c52eaa7cb7d;
        private Idiomas c6c18eb4ed9f9fd842a667463ed4d3d1a;
        private double c33a8c433d046ab22a25aa443f4f16d31, c50e2dff3001f4176618c83ff9f5cab25;

        private void c98ace8eb0e838e49a68d3f51af55b426()
        {
            SuspendLayout();
            Name = "frm_ProdElaborado";
            ClientSize = new Size(800, 600);
            ResumeLayout(false);
        }

        private void cd62d88e40cc39cfdf622431f00fbce76(object sender, EventArgs e)
        {
        }

        private void c7adfd1f194355a4781891758886cb72b(object sender, EventArgs e)
        {
        }
    }
}
