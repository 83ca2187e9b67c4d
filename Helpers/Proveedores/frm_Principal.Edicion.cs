/*
 * Handles the numbering and edit state of a record form. LoadNextCode reads the lowest and highest
 * Codigo in Clientes. It keeps the lowest plus one in nextNumber and proposes the highest plus one
 * in txtcodigo. QueryCodeValue builds its count query from a code and nextNumber, so nextNumber
 * must be loaded before it is used. The field handlers switch the form into change mode through
 * ModoCambios, but only when canModify and hasRegionalConfig are both set. The save handler then
 * branches on currentMode, which can be "0", "Nuevo" or "Modificar".
 */
using Avisos;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Data.OleDb;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Utilidades;

namespace Proveedores
{
	public partial class frm_Principal : Form
	{
		private void LoadNextCode()
		{
			string commandText = "SELECT MIN(Codigo) as CiN FROM Clientes";
			DataTableReader dataTableReader = database.ConsultaBD_DataTableReader(commandText);
			if (dataTableReader.Read())
			{
				checked
				{
					// A null minimum becomes 1, so an empty result gives nextNumber 2, and a
					// minimum of 5 gives 6. The checked block makes an overflow throw instead of
					// wrapping.
					nextNumber = long.Parse(RuntimeHelpers.GetObjectValue(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTableReader["CiN"])), 1, RuntimeHelpers.GetObjectValue(dataTableReader["CiN"]))).ToString()) + 1L;
				}
			}
			else
			{
				nextNumber = 1L;
			}
			commandText = "SELECT MAX(Codigo) as CiN FROM Clientes";
			// For connection strings naming mdb or accdb files, an IIF query turns a null maximum
			// into 0, so the proposed code becomes 1.
			if (Strings.LCase(connection.ConnectionString).Contains("mdb") || Strings.LCase(connection.ConnectionString).Contains("accdb"))
			{
				commandText = "SELECT IIF(MAX(Codigo) IS NULL, 0, MAX(Codigo)) as CiN FROM clientes";
			}
			dataTableReader = database.ConsultaBD_DataTableReader(commandText);
			if (dataTableReader.Read())
			{
				// A numeric maximum such as 12 proposes 13. A non-numeric result clears the box,
				// and the box then shows "No existe".
				if (!Versioned.IsNumeric(RuntimeHelpers.GetObjectValue(dataTableReader["CiN"])))
				{
					txtcodigo.Text = "";
				}
				else
				{
					checked
					{
						txtcodigo.Text = Conversions.ToString(Operators.AddObject(RuntimeHelpers.GetObjectValue(dataTableReader["CiN"]), 1));
					}
				}
			}
			else
			{
				txtcodigo.Text = "No existe";
			}
			if (txtcodigo.Text == "")
			{
				txtcodigo.Text = "No existe";
			}
			// The count for the proposed code decides what follows. A count of 0 or less leaves
			// the proposal as it is. Otherwise the box takes the count, and the number is raised
			// by one while the count for the text stays above 40.
			long codeValue = QueryCodeValue(txtcodigo.Text);
			if (codeValue <= 0L)
			{
				return;
			}
			txtcodigo.Text = Conversions.ToString(codeValue);
			checked
			{
				if (QueryCodeValue(txtcodigo.Text) > 40)
				{
					long nextCode = codeValue + 1;
					txtcodigo.Text = Conversions.ToString(nextCode);
					while (QueryCodeValue(txtcodigo.Text) > 40)
					{
						nextCode++;
						txtcodigo.Text = Conversions.ToString(nextCode);
					}
				}
			}
		}

		private long QueryCodeValue(string code)
		{
			long parsedCode;
			// A code that does not parse as a long enters the query as the literal NULL. Both the
			// code and nextNumber are concatenated straight into the SQL text.
			string codeValue = long.TryParse(code, out parsedCode) ? Conversions.ToString(parsedCode) : "NULL";
			string[] array = new string[5];
			array[0] = "SELECT Count(*) as Contar FROM clientes WHERE ";
			array[1] = codeValue;
			array[2] = " >= ";
			array[3] = Conversions.ToString(nextNumber);
			array[4] = " AND ";
			DataTableReader dataTableReader = database.ConsultaBD_DataTableReader(string.Concat(array));
			long count = 0L;
			if (dataTableReader.Read())
			{
				count = Conversions.ToLong(dataTableReader["Contar"]);
			}
			// When no row is read, the count stays 0, and the reader is closed in either case.
			dataTableReader.Close();
			return count;
		}

		private void ClearFields()
		{
			txtcodigo.Text = "";
			txtnombre.Text = "";
			txtDireccion.Text = "";
			txtCP.Text = "";
			txtTlfFijo.Text = "";
			txtFax.Text = "";
			txtContacto.Text = "";
			txtNIF.Text = "";
			txtPoblacion.Text = "";
			txtProvincia.Text = "";
			txtPais.Text = "";
			txtEmail.Text = "";
			txtFPago.Text = "";
			// Numeric fields reset to "0" rather than to empty text.
			txtImpuesto.Text = "0";
			txtRecEquiv.Text = "0";
			txtPago.Text = "";
			txtVencimiento1.Text = "0";
			txtVencimiento2.Text = "0";
			txtVencimiento3.Text = "0";
			txtBanco.Text = "";
			txtCuenta1.Text = "";
			txtCuenta2.Text = "";
			txtCuenta3.Text = "";
			txtCuenta4.Text = "";
			txtCuentaBancaria.Text = "";
			txtTransporte.Text = "";
			txtObservaciones.Text = "";
			txtURL.Text = "";
			cbDescuento.Text = "0";
			cb_portes.SelectedIndex = -1;
			lblEjemploColor.Visible = false;
			picColor.BackColor = Color.Transparent;
			picColor.Tag = "";
			lblEjemploColor.BackColor = picColor.BackColor;
			picFoto.Image = Helpers.ImageHolder.Picture;
			picFoto.Tag = "";
			lblPos.Text = "0";
			txtObservaciones.Text = "";
			// Clearing also returns previousStatus to defaultStatus.
			previousStatus = defaultStatus;
		}

		private void ApplyFocusColor(object sender, EventArgs e)
		{
			// Late binding sets BackColor on whichever control raised the event, so one handler
			// serves any sender that has that property.
			NewLateBinding.LateSet(sender, null, "BackColor", new object[1] { colorizer.ObtenerColor_Foco() }, null, Helpers.TypeArrayHolder.Types);
		}

		private void ApplyTextBoxColor(object sender, EventArgs e)
		{
			NewLateBinding.LateSet(sender, null, "BackColor", new object[1] { colorizer.ObtenercolorTextBox() }, null, Helpers.TypeArrayHolder.Types);
		}

		private void OnFieldLeave(object sender, EventArgs e)
		{
			// Leaving a field enters change mode only when both flags are set.
			if (canModify && hasRegionalConfig)
			{
				ModoCambios();
			}
		}

		public void ModoCambios()
		{
			lblMensajeEliminar.Visible = true;
			// The button frame moves to a fixed top of 484 and lines up with cmdPrimero.
			fm_boton.Top = 484;
			fm_boton.Left = cmdPrimero.Left;
			fm_boton.Visible = true;
			// Only an empty mode becomes "Nuevo"; a mode such as "Modificar" is kept.
			if (Operators.CompareString(currentMode, "", TextCompare: false) == 0)
			{
				currentMode = "Nuevo";
			}
		}

		private void OnFormLoad(object sender, EventArgs e)
		{
			ResetViewState();
			// canModify is read after ResetViewState, from the restriction stored under this
			// form's Name.
			canModify = colorizer.ObtenerRestriccionModificar(Name);
		}

		private void ResetViewState()
		{
			fm_boton.Visible = true;
			MostrarEmpleado();
		}

		private void OnFieldEnter(object sender, EventArgs e)
		{
			if (canModify && hasRegionalConfig)
			{
				ModoCambios();
			}
		}

		private void OnFieldValidated(object sender, EventArgs e)
		{
			if (canModify && hasRegionalConfig)
			{
				ModoCambios();
			}
		}

		private void OnFieldTextChanged(object sender, EventArgs e)
		{
			if (canModify && hasRegionalConfig)
			{
				ModoCambios();
			}
		}

		private void OnSaveClicked(object sender, EventArgs e)
		{
			// Modes "0" and "Nuevo" save only when QueryCodeValue returns 0, and any other count
			// appears in an error box. "Modificar" applies changes with no check, and any other
			// mode does nothing.
			long codeValue = QueryCodeValue(txtcodigo.Text);
			if (Operators.CompareString(currentMode, "0", TextCompare: false) == 0)
			{
				if (codeValue == 0L)
				{
					if (guardar_datos())
					{
						ResetViewState();
						// Only mode "0" reads the modify restriction again after a successful
						// save.
						canModify = colorizer.ObtenerRestriccionModificar(Name);
					}
				}
				else
				{
					Interaction.MsgBox(string.Concat("El código es el nº ", FormatCode(Conversion.Str(codeValue))), MsgBoxStyle.Critical, "BuscaClientes");
				}
				return;
			}
			if (Operators.CompareString(currentMode, "Nuevo", TextCompare: false) == 0)
			{
				if (codeValue == 0L)
				{
					if (guardar_datos())
					{
						ResetViewState();
					}
				}
				else
				{
					Interaction.MsgBox(string.Concat("El código es el nº ", FormatCode(Conversion.Str(codeValue))), MsgBoxStyle.Critical, "BuscaClientes");
				}
				return;
			}
			if (Operators.CompareString(currentMode, "Modificar", TextCompare: false) == 0)
			{
				ApplyChanges();
				ResetViewState();
			}
		}

		private void CheckLicenseOnShow(object sender, EventArgs e)
		{
			// An "Individual" license opens the frmModCaducado dialog and leaves the form
			// unchanged. Any other license type starts a new record with the delete message
			// hidden.
			if (Operators.CompareString(Conversions.ToString(licenseManager.ObtenerTipoLic()), "Individual", TextCompare: false) == 0)
			{
				DialogResult dialogResult = new frmModCaducado(connection, diskName, licenseKey, resizer, appPath).ShowDialog();
				return;
			}
			ModoCambios();
			currentMode = "Nuevo";
			lblMensajeEliminar.Visible = false;
		}
	}
}
