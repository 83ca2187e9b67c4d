/*
 * Builds an accounting summary report by emptying the Informe table and refilling it with one row
 * per pairing of a sales document with its ClientesVarios record, then writes a one-line summary
 * into Empresas. Tickets from FaTArtHor and invoices from FaCrApCe, both dated from Desde to Hasta
 * and ordered by CodFra, are read in that order. Each pairing takes its fiscal name, NIF, account,
 * name and contact from the Fge helpers and its amounts from the client row. An adapter built over
 * Informe collects the new rows in a DataTable and inserts them. The impuestoincluido flag chooses
 * which column holds the base amount and how the other amount is derived from it.
 */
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
		public void CrearInformeResumenContable()
		{
			// Counts the tickets and invoices read, not the rows added. A document with no
			// matching client still counts, and one matching two client rows counts once but adds
			// two rows.
			int contador = 0;
			// Declared once for the whole method and passed by ref to every GetNombre call, so
			// each row stores whatever value it holds after that call.
			string contacto = null;
			if (impuestoincluido)
			{
				// Informe is cleared first so the report holds only rows from this run.
				bdInformes.GrabacionBD("Delete from Informe");
				DataTable dataTable = new DataTable();
				// Fill gives dataTable the Informe column layout so that NewRow builds rows of the
				// right shape.
				OleDbDataAdapter oleDbDataAdapter = new OleDbDataAdapter("Select * from Informe where RestCom<-1", conexionInformes);
				OleDbCommandBuilder oleDbCommandBuilder = new OleDbCommandBuilder(oleDbDataAdapter);
				// Passing true makes the generated insert use column names for its parameter
				// names; Update later uses this command for every added row.
				oleDbDataAdapter.InsertCommand = oleDbCommandBuilder.GetInsertCommand(true);
				oleDbDataAdapter.Fill(dataTable);
				// The # delimiters mark date literals in Jet/Access SQL, and both bounds are
				// inclusive.
				string consultaTickets = "Select * from FaTArtHor where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consultaTickets += " Order by CodFra";
				string nombreFiscalTicket = null;
				string nifFiscalTicket = null;
				string opcionalTicket = null;
				DataTableReader lectorTickets = bdVentas.ConsultaBD_DataTableReader(consultaTickets);
				while (lectorTickets.Read())
				{
					checked
					{
						// The checked block makes an overflow of the counter throw instead of
						// wrapping.
						contador++;
						// The client id is concatenated straight into the SQL, and the loop below
						// adds one report row per matching ClientesVarios row, or none if there is
						// no match.
						string consultaCliente = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", lectorTickets["ClienteId"]));
						DataTableReader lectorCliente = bdVentas.ConsultaBD_DataTableReader(consultaCliente);
						while (lectorCliente.Read())
						{
							// nombreFiscalTicket and nifFiscalTicket are passed by ref and are not reset per
							// ticket, so the values from the previous ticket stay in them until
							// GetNIF sets them again. The return value goes into CodFra.
							string nIF = Fge.GetNIF(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]), ref nombreFiscalTicket, opcionalTicket, ref nifFiscalTicket);
							string cuenta = Fge.GetCuenta(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]));
							string nombre = Fge.GetNombre(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]), ref contacto);
							DataRow dataRow = dataTable.NewRow();
							dataRow["RestCom"] = "VENTA";
							dataRow["CodFra"] = nIF;
							dataRow["Nombre"] = nombreFiscalTicket;
							dataRow["NIF"] = nifFiscalTicket;
							// The date is stored as text in year-month-day order.
							dataRow["Fecha"] = Strings.Format(lectorTickets["FecFra"], "yyyy-MM-dd");
							dataRow["DesCtaVen"] = lectorTickets["ClienteId"];
							dataRow["CtaClien"] = lectorTickets["ClienteId"];
							dataRow["Nombre_Cli"] = nombre;
							dataRow["Contacto"] = contacto;
							dataRow["Cuenta"] = cuenta;
							dataRow["ImpEfec"] = lectorCliente["CtaVen"];
							if (impuestoincluido)
							{
								dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
								dataRow["TipoIva3"] = lectorCliente["TipoIva3"];
								// The branch stores the client's TipoIva3 as the gross amount and
								// derives BrutoConDto by subtraction; for example, TipoIva3 121
								// and TipoIva1 21 give BrutoConDto 100.
								dataRow["BrutoConDto"] = Operators.SubtractObject(dataRow["TipoIva3"], dataRow["Tipo_Impuesto"]);
							}
							else
							{
								dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
								dataRow["BrutoConDto"] = lectorCliente["TipoIva3"];
								dataRow["TipoIva3"] = Operators.AddObject(dataRow["BrutoConDto"], dataRow["Tipo_Impuesto"]);
							}
							dataTable.Rows.Add(dataRow);
						}
						lectorCliente.Close();
					}
				}
				lectorTickets.Close();
				// Update inserts the ticket rows. It then accepts them, so the second Update below
				// inserts only the invoice rows added afterwards.
				oleDbDataAdapter.Update(dataTable);
				// Invoices are read after tickets with the same date range and ordering, and they
				// share the same DataTable and adapter.
				string consultaFacturas = "Select * from FaCrApCe where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consultaFacturas += " Order by CodFra";
				string nombreFiscalFactura = null;
				string nifFiscalFactura = null;
				string opcionalFactura = null;
				DataTableReader lectorFacturas = bdVentas.ConsultaBD_DataTableReader(consultaFacturas);
				while (lectorFacturas.Read())
				{
					checked
					{
						contador++;
						string consultaCliente = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", lectorFacturas["ClienteId"]));
						DataTableReader lectorCliente = bdVentas.ConsultaBD_DataTableReader(consultaCliente);
						while (lectorCliente.Read())
						{
							// opcionalFactura is only ever null here, since it is passed by value
							// and never assigned.
							string nIF = Fge.GetNIF(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]), ref nombreFiscalFactura, opcionalFactura, ref nifFiscalFactura);
							string cuenta = Fge.GetCuenta(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]));
							string nombre = Fge.GetNombre(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]), ref contacto);
							DataRow dataRow = dataTable.NewRow();
							// Invoice rows are tagged "A/V" when FacturasPeruChile is set and
							// "FRA" otherwise, while ticket rows are always "VENTA".
							dataRow["RestCom"] = Interaction.IIf(FacturasPeruChile, "A/V", "FRA");
							dataRow["CodFra"] = nIF;
							dataRow["Nombre"] = nombreFiscalFactura;
							dataRow["NIF"] = nifFiscalFactura;
							dataRow["Fecha"] = Strings.Format(lectorFacturas["FecFra"], "yyyy-MM-dd");
							dataRow["DesCtaVen"] = lectorFacturas["ClienteId"];
							dataRow["CtaClien"] = lectorFacturas["ClienteId"];
							dataRow["Nombre_Cli"] = nombre;
							dataRow["Contacto"] = contacto;
							dataRow["Cuenta"] = cuenta;
							dataRow["ImpEfec"] = lectorCliente["CtaVen"];
							if (impuestoincluido)
							{
								dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
								dataRow["TipoIva3"] = lectorCliente["TipoIva3"];
								dataRow["BrutoConDto"] = Operators.SubtractObject(dataRow["TipoIva3"], dataRow["Tipo_Impuesto"]);
							}
							else
							{
								dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
								dataRow["BrutoConDto"] = lectorCliente["TipoIva3"];
								dataRow["TipoIva3"] = Operators.AddObject(dataRow["BrutoConDto"], dataRow["Tipo_Impuesto"]);
							}
							dataTable.Rows.Add(dataRow);
						}
						lectorCliente.Close();
					}
				}
				lectorFacturas.Close();
				oleDbDataAdapter.Update(dataTable);
				// Single quotes in the company name and espacio are doubled to keep the SQL
				// literal intact. The message records contador and both dates in the short date
				// format of the current culture.
				bdInformes.GrabacionBD("INSERT INTO Empresas (nombre ,contador ,fiscal ) VALUES ('" + Strings.Replace(Emp_Nombre, "'", "''") + "','" + Strings.Replace(espacio, "'", "''") + "','Se han listado " + Conversions.ToString(contador) + " asientos entre las fechas " + Desde.ToShortDateString() + " y " + Hasta.ToShortDateString() + "')");
			}
			else
			{
				// The branch repeats the same two-pass build as the branch above, differing only
				// in how the amount columns are filled.
				bdInformes.GrabacionBD("Delete from Informe");
				DataTable dataTable = new DataTable();
				OleDbDataAdapter oleDbDataAdapter = new OleDbDataAdapter("Select * from Informe where RestCom<-1", conexionInformes);
				OleDbCommandBuilder oleDbCommandBuilder = new OleDbCommandBuilder(oleDbDataAdapter);
				oleDbDataAdapter.InsertCommand = oleDbCommandBuilder.GetInsertCommand(true);
				oleDbDataAdapter.Fill(dataTable);
				string consultaTickets = "Select * from FaTArtHor where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consultaTickets += " Order by CodFra";
				string nombreFiscalTicket = null;
				string nifFiscalTicket = null;
				string opcionalTicket = null;
				DataTableReader lectorTickets = bdVentas.ConsultaBD_DataTableReader(consultaTickets);
				while (lectorTickets.Read())
				{
					checked
					{
						contador++;
						string consultaCliente = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", lectorTickets["ClienteId"]));
						DataTableReader lectorCliente = bdVentas.ConsultaBD_DataTableReader(consultaCliente);
						while (lectorCliente.Read())
						{
							string nIF = Fge.GetNIF(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]), ref nombreFiscalTicket, opcionalTicket, ref nifFiscalTicket);
							string cuenta = Fge.GetCuenta(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]));
							string nombre = Fge.GetNombre(bdVentas, Conversions.ToLong(lectorTickets["ClienteId"]), ref contacto);
							DataRow dataRow = dataTable.NewRow();
							dataRow["RestCom"] = "VENTA";
							dataRow["CodFra"] = nIF;
							dataRow["Nombre"] = nombreFiscalTicket;
							dataRow["NIF"] = nifFiscalTicket;
							dataRow["Fecha"] = Strings.Format(lectorTickets["FecFra"], "yyyy-MM-dd");
							dataRow["DesCtaVen"] = lectorTickets["ClienteId"];
							dataRow["CtaClien"] = lectorTickets["ClienteId"];
							dataRow["Nombre_Cli"] = nombre;
							dataRow["Contacto"] = contacto;
							dataRow["Cuenta"] = cuenta;
							dataRow["ImpEfec"] = lectorCliente["CtaVen"];
							// The client's TipoIva3 is taken as the base amount.
							dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
							dataRow["BrutoConDto"] = lectorCliente["TipoIva3"];
							// TipoIva3 is rebuilt as base plus TipoIva1; for example, base 100 and
							// TipoIva1 21 give 121.
							dataRow["TipoIva3"] = Operators.AddObject(dataRow["BrutoConDto"], dataRow["Tipo_Impuesto"]);
							dataTable.Rows.Add(dataRow);
						}
						lectorCliente.Close();
					}
				}
				lectorTickets.Close();
				// This writes the ticket rows before the invoice pass reuses dataTable; rows
				// already inserted are not inserted again by the later Update.
				oleDbDataAdapter.Update(dataTable);
				string consultaFacturas = "Select * from FaCrApCe where FecFra>=#" + Strings.Format(Desde, formatoFecha) + "# AND FecFra<=#" + Strings.Format(Hasta, formatoFecha) + "#";
				consultaFacturas += " Order by CodFra";
				string nombreFiscalFactura = null;
				string nifFiscalFactura = null;
				string opcionalFactura = null;
				DataTableReader lectorFacturas = bdVentas.ConsultaBD_DataTableReader(consultaFacturas);
				while (lectorFacturas.Read())
				{
					checked
					{
						contador++;
						string consultaCliente = Conversions.ToString(Operators.ConcatenateObject("Select * from ClientesVarios where CodCta=", lectorFacturas["ClienteId"]));
						DataTableReader lectorCliente = bdVentas.ConsultaBD_DataTableReader(consultaCliente);
						while (lectorCliente.Read())
						{
							string nIF = Fge.GetNIF(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]), ref nombreFiscalFactura, opcionalFactura, ref nifFiscalFactura);
							string cuenta = Fge.GetCuenta(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]));
							string nombre = Fge.GetNombre(bdVentas, Conversions.ToLong(lectorFacturas["ClienteId"]), ref contacto);
							DataRow dataRow = dataTable.NewRow();
							// The tag follows the same FacturasPeruChile rule used for invoices in
							// the other branch.
							dataRow["RestCom"] = Interaction.IIf(FacturasPeruChile, "A/V", "FRA");
							dataRow["CodFra"] = nIF;
							dataRow["Nombre"] = nombreFiscalFactura;
							dataRow["NIF"] = nifFiscalFactura;
							dataRow["Fecha"] = Strings.Format(lectorFacturas["FecFra"], "yyyy-MM-dd");
							dataRow["DesCtaVen"] = lectorFacturas["ClienteId"];
							dataRow["CtaClien"] = lectorFacturas["ClienteId"];
							dataRow["Nombre_Cli"] = nombre;
							dataRow["Contacto"] = contacto;
							dataRow["Cuenta"] = cuenta;
							dataRow["ImpEfec"] = lectorCliente["CtaVen"];
							dataRow["Tipo_Impuesto"] = lectorCliente["TipoIva1"];
							dataRow["BrutoConDto"] = lectorCliente["TipoIva3"];
							// The same base-plus-tax derivation applies to invoice rows.
							dataRow["TipoIva3"] = Operators.AddObject(dataRow["BrutoConDto"], dataRow["Tipo_Impuesto"]);
							dataTable.Rows.Add(dataRow);
						}
						lectorCliente.Close();
					}
				}
				lectorFacturas.Close();
				// This inserts only the invoice rows, since the ticket rows were accepted by the
				// earlier Update.
				oleDbDataAdapter.Update(dataTable);
				// The summary row written to Empresas counts both tickets and invoices together in
				// contador.
				bdInformes.GrabacionBD("INSERT INTO Empresas (nombre ,contador ,fiscal ) VALUES ('" + Strings.Replace(Emp_Nombre, "'", "''") + "','" + Strings.Replace(espacio, "'", "''") + "','Se han listado " + Conversions.ToString(contador) + " asientos entre las fechas " + Desde.ToShortDateString() + " y " + Hasta.ToShortDateString() + "')");
			}
		}
	}
}
