using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Data.OleDb;

namespace Productos
{
	    public partial class frm_ProductoLibro : Form
	    {
		    internal virtual Button cmdCancelar
		    {
			    get
			    {
				    return c1bf34aff310d5bc4bfe89de1172ec1a1;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c9416ff912804782e6e8db7b611ed555f);
				    Button c = c1bf34aff310d5bc4bfe89de1172ec1a1;
				    if (c != null) c.Click -= b;
				    c1bf34aff310d5bc4bfe89de1172ec1a1 = value;
				    c = c1bf34aff310d5bc4bfe89de1172ec1a1;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdAceptar
		    {
			    get
			    {
				    return c61902c3be6a6779c658129e7c31962be;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(ca9bd28803fd33613fa676373020a4a81);
				    Button c = c61902c3be6a6779c658129e7c31962be;
				    if (c != null) c.Click -= b;
				    c61902c3be6a6779c658129e7c31962be = value;
				    c = c61902c3be6a6779c658129e7c31962be;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Label lblMensajeEliminar
		    {
			    get
			    {
				    return c33a475ca627226d564f598739c2e3437;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c33a475ca627226d564f598739c2e3437 = value;
			    }
		    }

		    internal virtual Button cmdNuevoCodigo
		    {
			    get
			    {
				    return caf447fbd58a3ae3c31c303610d616f55;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c707866694f1f78550dafd1ea9d2ab0ed);
				    Button c = caf447fbd58a3ae3c31c303610d616f55;
				    if (c != null) c.Click -= b;
				    caf447fbd58a3ae3c31c303610d616f55 = value;
				    c = caf447fbd58a3ae3c31c303610d616f55;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdEliminar
		    {
			    get
			    {
				    return cc80e0b35e1fbfb2ab46080797d02f086;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c6f3c26789f79ca61ab9b35d174b6c264);
				    Button c = cc80e0b35e1fbfb2ab46080797d02f086;
				    if (c != null) c.Click -= b;
				    cc80e0b35e1fbfb2ab46080797d02f086 = value;
				    c = cc80e0b35e1fbfb2ab46080797d02f086;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual Button cmdBuscar
		    {
			    get
			    {
				    return c59c0b39f4adcb2d737a40182ee9d5a7e;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c57583c60e14f939520ad06edd3940582);
				    ControlEventHandler c = new ControlEventHandler(c71cf0eac017b5706118b6103f77af6a1);
				    Button d = c59c0b39f4adcb2d737a40182ee9d5a7e;
				    if (d != null)
				    {
					    d.Click -= b;
					    d.ControlRemoved -= c;
				    }
				    c59c0b39f4adcb2d737a40182ee9d5a7e = value;
				    d = c59c0b39f4adcb2d737a40182ee9d5a7e;
				    if (d != null)
				    {
					    d.Click += b;
					    d.ControlRemoved += c;
				    }
			    }
		    }

		    internal virtual Button cmdNuevo
		    {
			    get
			    {
				    return c1480852b110aa8ae644f85b42325ff06;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c620a0ab2828b426d6355c6b6e2975034);
				    Button c = c1480852b110aa8ae644f85b42325ff06;
				    if (c != null) c.Click -= b;
				    c1480852b110aa8ae644f85b42325ff06 = value;
				    c = c1480852b110aa8ae644f85b42325ff06;
				    if (c != null) c.Click += b;
			    }
		    }

		    internal virtual ComboBox cbEditorial
		    {
			    get
			    {
				    return c916c46cc6bb0f322130f3484f1ab7465;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(cd8fbe8e57329276b1e6814ee36347ec8);
				    ComboBox e = c916c46cc6bb0f322130f3484f1ab7465;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    c916c46cc6bb0f322130f3484f1ab7465 = value;
				    e = c916c46cc6bb0f322130f3484f1ab7465;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label15
		    {
			    get
			    {
				    return c54a05cf72b493e9ef43ad62a47f0b9b0;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c54a05cf72b493e9ef43ad62a47f0b9b0 = value;
			    }
		    }

		    internal virtual ComboBox cbGenero
		    {
			    get
			    {
				    return c4cffea7e96f106eab3d65e2a9595e252;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(cd8fbe8e57329276b1e6814ee36347ec8);
				    ComboBox e = c4cffea7e96f106eab3d65e2a9595e252;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    c4cffea7e96f106eab3d65e2a9595e252 = value;
				    e = c4cffea7e96f106eab3d65e2a9595e252;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label14
		    {
			    get
			    {
				    return c83d57569544e0c7bfcafbaa678ad0f67;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c83d57569544e0c7bfcafbaa678ad0f67 = value;
			    }
		    }

		    internal virtual ComboBox cbAutor
		    {
			    get
			    {
				    return cf43646ab173ee07b1f212a32fd126e49;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(cd8fbe8e57329276b1e6814ee36347ec8);
				    ComboBox e = cf43646ab173ee07b1f212a32fd126e49;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    cf43646ab173ee07b1f212a32fd126e49 = value;
				    e = cf43646ab173ee07b1f212a32fd126e49;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label13
		    {
			    get
			    {
				    return cacc39e474ed1a3d03f214a09828c9e68;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cacc39e474ed1a3d03f214a09828c9e68 = value;
			    }
		    }

		    internal virtual TextBox txtEncuadernacion
		    {
			    get
			    {
				    return c433f1ceefbe8799e038025437d3a3ffc;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(c3732ed33d57093bc1ca66cdb010cb185);
				    TextBox e = c433f1ceefbe8799e038025437d3a3ffc;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    c433f1ceefbe8799e038025437d3a3ffc = value;
				    e = c433f1ceefbe8799e038025437d3a3ffc;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label12
		    {
			    get
			    {
				    return cb72e2b61341128367edf48bc83a9f0d9;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cb72e2b61341128367edf48bc83a9f0d9 = value;
			    }
		    }

		    internal virtual TextBox txtNroPag
		    {
			    get
			    {
				    return c040f3c3a7c3a93edf7bf4718f2c81835;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(c3732ed33d57093bc1ca66cdb010cb185);
				    KeyPressEventHandler e = new KeyPressEventHandler(c0744e77888b5c7ea89ea62480b675d05);
				    TextBox f = c040f3c3a7c3a93edf7bf4718f2c81835;
				    if (f != null)
				    {
					    f.GotFocus -= b;
					    f.LostFocus -= c;
					    f.TextChanged -= d;
					    f.KeyPress -= e;
				    }
				    c040f3c3a7c3a93edf7bf4718f2c81835 = value;
				    f = c040f3c3a7c3a93edf7bf4718f2c81835;
				    if (f != null)
				    {
					    f.GotFocus += b;
					    f.LostFocus += c;
					    f.TextChanged += d;
					    f.KeyPress += e;
				    }
			    }
		    }

		    internal virtual Label Label11
		    {
			    get
			    {
				    return cf2bee091013573ebd5e2201055694357;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cf2bee091013573ebd5e2201055694357 = value;
			    }
		    }

		    internal virtual TextBox txtUbicacion
		    {
			    get
			    {
				    return c221bc7cfb17ea3db041c92f3172b0e9c;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(c3732ed33d57093bc1ca66cdb010cb185);
				    TextBox e = c221bc7cfb17ea3db041c92f3172b0e9c;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    c221bc7cfb17ea3db041c92f3172b0e9c = value;
				    e = c221bc7cfb17ea3db041c92f3172b0e9c;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label8
		    {
			    get
			    {
				    return cbc1aa20907f27454df7f94901932e1ad;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cbc1aa20907f27454df7f94901932e1ad = value;
			    }
		    }

		    internal virtual TextBox txtIsbn
		    {
			    get
			    {
				    return caa3e71dbb581aa8e6bda7d2526c0d1a7;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(c3732ed33d57093bc1ca66cdb010cb185);
				    TextBox e = caa3e71dbb581aa8e6bda7d2526c0d1a7;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    caa3e71dbb581aa8e6bda7d2526c0d1a7 = value;
				    e = caa3e71dbb581aa8e6bda7d2526c0d1a7;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label7
		    {
			    get
			    {
				    return c4689f60a3a9202cf20fd394b96a009cc;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c4689f60a3a9202cf20fd394b96a009cc = value;
			    }
		    }

		    internal virtual ComboBox cbLengua
		    {
			    get
			    {
				    return cbb1c5d23e959d5cf7cceb87d0f9bbf28;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(cd8fbe8e57329276b1e6814ee36347ec8);
				    ComboBox e = cbb1c5d23e959d5cf7cceb87d0f9bbf28;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.SelectedIndexChanged -= d;
				    }
				    cbb1c5d23e959d5cf7cceb87d0f9bbf28 = value;
				    e = cbb1c5d23e959d5cf7cceb87d0f9bbf28;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.SelectedIndexChanged += d;
				    }
			    }
		    }

		    internal virtual Label Label17
		    {
			    get
			    {
				    return ceb2b61ce16d44e7001c00319ce2a49ad;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    ceb2b61ce16d44e7001c00319ce2a49ad = value;
			    }
		    }

		    internal virtual Label Label18
		    {
			    get
			    {
				    return c0a13872e7c75d2cbf78c14a19f8ffb92;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c0a13872e7c75d2cbf78c14a19f8ffb92 = value;
			    }
		    }

		    internal virtual TextBox txtSinopsis
		    {
			    get
			    {
				    return c64fb0d041ae3e3e0ee439928de9818bd;
			    }

			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    EventHandler b = new EventHandler(c63198f0c388e594fe5e97ca16a9f60cb);
				    EventHandler c = new EventHandler(caa732573d403ff054f559431cd0813a5);
				    EventHandler d = new EventHandler(c3732ed33d57093bc1ca66cdb010cb185);
				    TextBox e = c64fb0d041ae3e3e0ee439928de9818bd;
				    if (e != null)
				    {
					    e.GotFocus -= b;
					    e.LostFocus -= c;
					    e.TextChanged -= d;
				    }
				    c64fb0d041ae3e3e0ee439928de9818bd = value;
				    e = c64fb0d041ae3e3e0ee439928de9818bd;
				    if (e != null)
				    {
					    e.GotFocus += b;
					    e.LostFocus += c;
					    e.TextChanged += d;
				    }
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Prov
		    {
			    get
			    {
				    return c3221c82dffbbc09b6fdc13daccc7c10e;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c3221c82dffbbc09b6fdc13daccc7c10e = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Secc
		    {
			    get
			    {
				    return cb25e15a42f9118c719ea59d2ee2f9543;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cb25e15a42f9118c719ea59d2ee2f9543 = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_ColorAsignado
		    {
			    get
			    {
				    return cc2cacdbfd423e84b59e5de1f040b2f52;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cc2cacdbfd423e84b59e5de1f040b2f52 = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Color
		    {
			    get
			    {
				    return cea2caef6084ed923215331ff750c0c45;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cea2caef6084ed923215331ff750c0c45 = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_TallaAsignada
		    {
			    get
			    {
				    return cb9cad29592e6738eca300b2b99ced444;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    cb9cad29592e6738eca300b2b99ced444 = value;
			    }
		    }

		    internal virtual PanelTactil.ObjetoPanel objpanel_Talla
		    {
			    get
			    {
				    return c7b9f2b5f39cd844a632ec21a33636a0c;
			    }
			    [MethodImpl(MethodImplOptions.Synchronized)]
			    set
			    {
				    c7b9f2b5f39cd844a632ec21a33636a0c = value;
			    }
		    }

	        private void c9c48a47e7deeadddad616c743f2371c4(object sender, System.EventArgs e)
	        {
		        instancia = Support.ProductoLibroHolder.LibroForm;
		        Close();
	        }

	        private void c984aae03832ab59487dfb71272bdc0f6(object sender, System.EventArgs e)
	        {
		        c8c325b12392febcfa2a4701dd2b933cf = new Utilidades.ConexionBD(conexion);
		        cc8c8fe2b5c35619ebf858c34c22de56b = new Utilidades.Utilidades1(c8c325b12392febcfa2a4701dd2b933cf, disco, proc, nombreBD, Application.StartupPath);
		        PantallaInicial();
	        }
	    }

}
