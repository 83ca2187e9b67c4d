using System;
using System.Data;
using System.Data.OleDb;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Utilidades;

namespace Listados_Caja_Ventas_Tpv
{
	public partial class Listados_Ventas
	{
		/// <summary>
		/// Builds the summary in two passes, sales tickets (FaTArtHor) then invoices (FaCrApCe),
		/// both filtered by FecFra between Desde and Hasta inclusive and ordered by CodFra. Informe
		/// is emptied first, so each run replaces the previous report rather than adding to it.
		/// </summary>
		public void CrearInformeResumenContable()
		{
			// Counts source documents read, not rows written. A ticket whose ClienteId has no
			// ClientesVarios row still increments it but produces no row, and a customer with
			// several ClientesVarios rows produces several rows for one count.
			int contador = 0;
			string contacto = null;
			if (impuestoincluido)
			{
				bdInformes.GrabacionBD("Delete from Informe");
				DataTable dataTable = new DataTable();
				// The filter RestCom<-1 is used only to load the Informe schema into dataTable
				// with no rows, so the command builder can generate the insert command and new
				// rows start from an empty table.
				OleDbDataAdapter oleDbDataAdapter = new OleDbDataAdapter("Select * from Informe where RestCom<-1", conexionInformes);
				OleDbCommandBuilder oleDbCommandBuilder = new OleDbCommandBuilder(oleDbDataAdapter);
				// Passing true makes the generated insert use column names for its parameters,
				// which lets the adapter map DataTable columns to Informe columns on Update.
				oleDbDataAdapter.InsertCommand = oleDbCommandBuilder.GetInsertCommand(true);
				oleDbDataAdapter.Fill(dataTable);
				// Dates are written as #...# literals using formatoFecha, so that format has to
				// match what the sales database accepts for date literals. For example, Desde and
				// Hasta on the same day give a single-day range.
				string consulta = "Select * from FaTArtHor where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consulta += " Order by CodFra";
				string nombreFiscal = null;
				string nifFiscal = null;
				string opcional = null;
				DataTableReader dataTableReader = bdVentas.ConsultaBD_DataTableReader(consulta);
				while (dataTableReader.Read())
				{
					// The checked block makes contador++ throw OverflowException instead of
					// wrapping if it passes int.MaxValue.
					checked
					{
						contador++;
						string consultaCliente = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", dataTableReader["ClienteId"]));
						DataTableReader dataTableReader2 = bdVentas.ConsultaBD_DataTableReader(consultaCliente);
						while (dataTableReader2.Read())
						{
							// nombreFiscal and nifFiscal are passed by ref and are not reset per
							// ticket, so the values from the previous ticket stay in them until
							// GetNIF sets them again. The return value goes into CodFra.
							string nIF = Fge.GetNIF(bdVentas, Conversions.ToLong(dataTableReader["ClienteId"]), ref nombreFiscal, opcional, ref nifFiscal);
							string cuenta = Fge.GetCuenta(bdVentas, Conversions.ToLong(dataTableReader["ClienteId"]));
							// contacto is shared by all four loops through ref and carries over
							// from one row to the next in the same way.
							string nombre = Fge.GetNombre(bdVentas, Conversions.ToLong(dataTableReader["ClienteId"]), ref contacto);
							DataRow dataRow = dataTable.NewRow();
							dataRow["RestCom"] = "VENTA";
							dataRow["CodFra"] = nIF;
							dataRow["Nombre"] = nombreFiscal;
							dataRow["NIF"] = nifFiscal;
							dataRow["Fecha"] = Strings.Format(dataTableReader["FecFra"], "yyyy-MM-dd");
							dataRow["DesCtaVen"] = dataTableReader["ClienteId"];
							dataRow["CtaClien"] = dataTableReader["ClienteId"];
							dataRow["Nombre_Cli"] = nombre;
							dataRow["Contacto"] = contacto;
							dataRow["Cuenta"] = cuenta;
							dataRow["ImpEfec"] = dataTableReader2["CtaVen"];
							// impuestoincluido is always true inside this branch, so only the
							// first arm runs here. TipoIva3 is taken as the tax-inclusive total
							// and the base is derived from it, e.g. TipoIva3 105 and TipoIva1 5
							// give BrutoConDto 100.
							if (impuestoincluido)
							{
								dataRow["Tipo_Impuesto"] = dataTableReader2["TipoIva1"];
								dataRow["TipoIva3"] = dataTableReader2["TipoIva3"];
								dataRow["BrutoConDto"] = Operators.SubtractObject(dataRow["TipoIva3"], dataRow["Tipo_Impuesto"]);
							}
							else
							{
								// Here TipoIva3 is read as the base and the inclusive total is
								// rebuilt by adding the tax, e.g. base 100 and tax 5 give a stored
								// TipoIva3 of 105.
								dataRow["Tipo_Impuesto"] = dataTableReader2["TipoIva1"];
								dataRow["BrutoConDto"] = dataTableReader2["TipoIva3"];
								dataRow["TipoIva3"] = Operators.AddObject(dataRow["BrutoConDto"], dataRow["Tipo_Impuesto"]);
							}
							dataTable.Rows.Add(dataRow);
						}
						dataTableReader2.Close();
					}
				}
				dataTableReader.Close();
				// Sends only the rows added since the last Update, because a successful Update
				// accepts the changes. The second Update therefore inserts only the invoice rows,
				// and the ticket rows are not inserted twice.
				oleDbDataAdapter.Update(dataTable);
				string consulta2 = "Select * from FaCrApCe where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consulta2 += " Order by CodFra";
				string nombreFiscal2 = null;
				string nifFiscal2 = null;
				string opcional2 = null;
				DataTableReader dataTableReader3 = bdVentas.ConsultaBD_DataTableReader(consulta2);
				while (dataTableReader3.Read())
				{
					checked
					{
						contador++;
						string consultaCliente2 = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", dataTableReader3["ClienteId"]));
						DataTableReader dataTableReader4 = bdVentas.ConsultaBD_DataTableReader(consultaCliente2);
						while (dataTableReader4.Read())
						{
							string nIF2 = Fge.GetNIF(bdVentas, Conversions.ToLong(dataTableReader3["ClienteId"]), ref nombreFiscal2, opcional2, ref nifFiscal2);
							string cuenta2 = Fge.GetCuenta(bdVentas, Conversions.ToLong(dataTableReader3["ClienteId"]));
							string nombre2 = Fge.GetNombre(bdVentas, Conversions.ToLong(dataTableReader3["ClienteId"]), ref contacto);
							DataRow dataRow2 = dataTable.NewRow();
							// Invoice rows are tagged "A/V" when FacturasPeruChile is set and
							// "FRA" otherwise, while ticket rows are always tagged "VENTA".
							dataRow2["RestCom"] = Interaction.IIf(FacturasPeruChile, "A/V", "FRA");
							dataRow2["CodFra"] = nIF2;
							dataRow2["Nombre"] = nombreFiscal2;
							dataRow2["NIF"] = nifFiscal2;
							dataRow2["Fecha"] = Strings.Format(dataTableReader3["FecFra"], "yyyy-MM-dd");
							dataRow2["DesCtaVen"] = dataTableReader3["ClienteId"];
							dataRow2["CtaClien"] = dataTableReader3["ClienteId"];
							dataRow2["Nombre_Cli"] = nombre2;
							dataRow2["Contacto"] = contacto;
							dataRow2["Cuenta"] = cuenta2;
							dataRow2["ImpEfec"] = dataTableReader4["CtaVen"];
							if (impuestoincluido)
							{
								dataRow2["Tipo_Impuesto"] = dataTableReader4["TipoIva1"];
								dataRow2["TipoIva3"] = dataTableReader4["TipoIva3"];
								dataRow2["BrutoConDto"] = Operators.SubtractObject(dataRow2["TipoIva3"], dataRow2["Tipo_Impuesto"]);
							}
							else
							{
								dataRow2["Tipo_Impuesto"] = dataTableReader4["TipoIva1"];
								dataRow2["BrutoConDto"] = dataTableReader4["TipoIva3"];
								dataRow2["TipoIva3"] = Operators.AddObject(dataRow2["BrutoConDto"], dataRow2["Tipo_Impuesto"]);
							}
							dataTable.Rows.Add(dataRow2);
						}
						dataTableReader4.Close();
					}
				}
				dataTableReader3.Close();
				oleDbDataAdapter.Update(dataTable);
				// Single quotes are doubled in the company name and espacio so the concatenated
				// SQL literal stays valid. The message reports contador together with the dates in
				// the machine's short date format.
				bdInformes.GrabacionBD("INSERT INTO Empresas (nombre ,contador ,fiscal ) VALUES ('" + Strings.Replace(Emp_Nombre, "'", "''") + "','" + Strings.Replace(espacio, "'", "''") + "','Se han listado " + Conversions.ToString(contador) + " asientos entre las fechas " + Desde.ToShortDateString() + " y " + Hasta.ToShortDateString() + "')");
			}
			else
			{
				// This branch repeats the same two passes, but always treats TipoIva3 from
				// ClientesVarios as the base and adds TipoIva1 to get the stored TipoIva3.
				bdInformes.GrabacionBD("Delete from Informe");
				DataTable dataTable2 = new DataTable();
				OleDbDataAdapter oleDbDataAdapter2 = new OleDbDataAdapter("Select * from Informe where RestCom<-1", conexionInformes);
				OleDbCommandBuilder oleDbCommandBuilder2 = new OleDbCommandBuilder(oleDbDataAdapter2);
				oleDbDataAdapter2.InsertCommand = oleDbCommandBuilder2.GetInsertCommand(true);
				oleDbDataAdapter2.Fill(dataTable2);
				string consulta3 = "Select * from FaTArtHor where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consulta3 += " Order by CodFra";
				string nombreFiscal3 = null;
				string nifFiscal3 = null;
				string opcional3 = null;
				DataTableReader dataTableReader5 = bdVentas.ConsultaBD_DataTableReader(consulta3);
				while (dataTableReader5.Read())
				{
					checked
					{
						contador++;
						string consultaCliente3 = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", dataTableReader5["ClienteId"]));
						DataTableReader dataTableReader6 = bdVentas.ConsultaBD_DataTableReader(consultaCliente3);
						while (dataTableReader6.Read())
						{
							string nIF3 = Fge.GetNIF(bdVentas, Conversions.ToLong(dataTableReader5["ClienteId"]), ref nombreFiscal3, opcional3, ref nifFiscal3);
							string cuenta3 = Fge.GetCuenta(bdVentas, Conversions.ToLong(dataTableReader5["ClienteId"]));
							string text = Fge.GetNombre(bdVentas, Conversions.ToLong(dataTableReader5["ClienteId"]), ref contacto);
							DataRow dataRow3 = dataTable2.NewRow();
							dataRow3["RestCom"] = "VENTA";
							dataRow3["CodFra"] = nIF3;
							dataRow3["Nombre"] = nombreFiscal3;
							dataRow3["NIF"] = nifFiscal3;
							dataRow3["Fecha"] = Strings.Format(dataTableReader5["FecFra"], "yyyy-MM-dd");
							dataRow3["DesCtaVen"] = dataTableReader5["ClienteId"];
							dataRow3["CtaClien"] = dataTableReader5["ClienteId"];
							dataRow3["Nombre_Cli"] = text;
							dataRow3["Contacto"] = contacto;
							dataRow3["Cuenta"] = cuenta3;
							dataRow3["ImpEfec"] = dataTableReader6["CtaVen"];
							dataRow3["Tipo_Impuesto"] = dataTableReader6["TipoIva1"];
							dataRow3["BrutoConDto"] = dataTableReader6["TipoIva3"];
							dataRow3["TipoIva3"] = Operators.AddObject(dataRow3["BrutoConDto"], dataRow3["Tipo_Impuesto"]);
							dataTable2.Rows.Add(dataRow3);
						}
						dataTableReader6.Close();
					}
				}
				dataTableReader5.Close();
				oleDbDataAdapter2.Update(dataTable2);
				string consulta4 = "Select * from FaCrApCe where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consulta4 += " Order by CodFra";
				string nombreFiscal4 = null;
				string nifFiscal4 = null;
				string opcional4 = null;
				DataTableReader dataTableReader7 = bdVentas.ConsultaBD_DataTableReader(consulta4);
				while (dataTableReader7.Read())
				{
					checked
					{
						contador++;
						string consultaCliente4 = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", dataTableReader7["ClienteId"]));
						DataTableReader dataTableReader8 = bdVentas.ConsultaBD_DataTableReader(consultaCliente4);
						while (dataTableReader8.Read())
						{
							string nIF4 = Fge.GetNIF(bdVentas, Conversions.ToLong(dataTableReader7["ClienteId"]), ref nombreFiscal4, opcional4, ref nifFiscal4);
							string cuenta4 = Fge.GetCuenta(bdVentas, Conversions.ToLong(dataTableReader7["ClienteId"]));
							string text2 = Fge.GetNombre(bdVentas, Conversions.ToLong(dataTableReader7["ClienteId"]), ref contacto);
							DataRow dataRow4 = dataTable2.NewRow();
							dataRow4["RestCom"] = Interaction.IIf(FacturasPeruChile, "A/V", "FRA");
							dataRow4["CodFra"] = nIF4;
							dataRow4["Nombre"] = nombreFiscal4;
							dataRow4["NIF"] = nifFiscal4;
							dataRow4["Fecha"] = Strings.Format(dataTableReader7["FecFra"], "yyyy-MM-dd");
							dataRow4["DesCtaVen"] = dataTableReader7["ClienteId"];
							dataRow4["CtaClien"] = dataTableReader7["ClienteId"];
							dataRow4["Nombre_Cli"] = text2;
							dataRow4["Contacto"] = contacto;
							dataRow4["Cuenta"] = cuenta4;
							dataRow4["ImpEfec"] = dataTableReader8["CtaVen"];
							dataRow4["Tipo_Impuesto"] = dataTableReader8["TipoIva1"];
							dataRow4["BrutoConDto"] = dataTableReader8["TipoIva3"];
							dataRow4["TipoIva3"] = Operators.AddObject(dataRow4["BrutoConDto"], dataRow4["Tipo_Impuesto"]);
							dataTable2.Rows.Add(dataRow4);
						}
						dataTableReader8.Close();
					}
				}
				dataTableReader7.Close();
				oleDbDataAdapter2.Update(dataTable2);
				bdInformes.GrabacionBD("INSERT INTO Empresas (nombre ,contador ,fiscal ) VALUES ('" + Strings.Replace(Emp_Nombre, "'", "''") + "','" + Strings.Replace(espacio, "'", "''") + "','Se han listado " + Conversions.ToString(contador) + " asientos entre las fechas " + Desde.ToShortDateString() + " y " + Hasta.ToShortDateString() + "')");
			}
		}
	}
}
