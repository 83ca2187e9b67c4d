/*
 * Runs the product form's actions and input events. Saving first looks up the typed code with
 * principal.ExisteCodigo, then branches on currentMode: the first two modes write through
 * guardar_datos and end edit mode, and the third updates the record and reloads the grid.
 * guardar_TallaColores runs one statement keyed on productId and then inserts one row for each
 * entry in tallaColorRows. ValidateForm tests its conditions in a fixed order and stops at the
 * first failure. The picker and field handlers call ModoCambios only when canModify and isEditing
 * are both true. The panel methods move the size, colour or price panel onto Panel1's position.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data.OleDb;
using System.Windows.Forms;
using Productos.Support;
using Utilidades;

namespace Productos
{
    public partial class frm_ProductoTexTallaColor : Form
    {
        private void SaveClick(object sender, EventArgs e)
        {
            // The lookup runs once, before the mode branches, taking the typed code and the
            // current productId. The first two modes compare its result with a configured value,
            // and the third mode ignores it.
            long existingId = principal.ExisteCodigo(database, txtcodigo.Text, productId);
            // CompareString returns 0 on a match. A config flag, turned into a bool, picks its
            // text-compare mode.
            if (Operators.CompareString(currentMode, ResourceStrings.Get(1976), ConfigFlagReader.Read(31596) != 0) == 0)
            {
                // Saving goes ahead only when the lookup result equals the configured value. Any
                // other result is treated as an id whose product name is shown in the message
                // instead.
                if (existingId == ConfigFlagReader.Read(31608))
                {
                    if (guardar_datos())
                    {
                        EndEditMode();
                        // Only this mode reloads the modify restriction after a successful save,
                        // using the form's Name. canModify gates every ModoCambios call made by
                        // the handlers below.
                        canModify = colorear.ObtenerRestriccionModificar(this.Name);
                    }
                }
                else
                {
                    Interaction.MsgBox(ResourceStrings.Get(2086) + principal.obtenernomProdXCodigo(database, Conversion.Str(existingId)), (MsgBoxStyle)ConfigFlagReader.Read(31612), ResourceStrings.Get(2199));
                }
            }
            else if (Operators.CompareString(currentMode, ResourceStrings.Get(2050), ConfigFlagReader.Read(31600) != 0) == 0)
            {
                // This is the same code check as in the first mode, but after the save canModify
                // is not reloaded.
                if (existingId == ConfigFlagReader.Read(31616))
                {
                    if (guardar_datos())
                    {
                        EndEditMode();
                    }
                }
                else
                {
                    Interaction.MsgBox(ResourceStrings.Get(2086) + principal.obtenernomProdXCodigo(database, Conversion.Str(existingId)), (MsgBoxStyle)ConfigFlagReader.Read(31620), ResourceStrings.Get(2199));
                }
            }
            else if (Operators.CompareString(currentMode, ResourceStrings.Get(2069), ConfigFlagReader.Read(31604) != 0) == 0)
            {
                // This mode skips both the code check and guardar_datos. It ends edit mode whether
                // or not the update did anything.
                UpdateAndReloadGrid();
                EndEditMode();
            }
        }

        public void guardar_TallaColores()
        {
            // This single statement, suffixed with productId, runs before any row is inserted, so
            // every insert below comes after it.
            database.GrabacionBD(ResourceStrings.Get(19848) + Conversions.ToString(productId));
            foreach (TallaColorRow row in tallaColorRows)
            {
                // Each field is appended as a resource prefix, then the value, then the separator
                // from resource 2250. The order of fields is fixed for every row.
                string values = ResourceStrings.Get(19949) + Conversions.ToString(productId) + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(19974) + row.Size + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(19997) + row.Color + ResourceStrings.Get(2250);
                // IIf returns an object, so ConcatenateObject is used here. When the comparison of
                // Barcode with "" gives the configured result, a configured value is written in
                // place of the barcode.
                values = Conversions.ToString(Operators.ConcatenateObject(Operators.ConcatenateObject(values + ResourceStrings.Get(16622), Interaction.IIf(Operators.CompareString(row.Barcode, "", ConfigFlagReader.Read(31884) != 0) == ConfigFlagReader.Read(31888), ConfigFlagReader.Read(31892), row.Barcode)), ResourceStrings.Get(2250)));
                values = values + ResourceStrings.Get(20020) + row.Description + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(2547) + row.ColorValue + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(20033) + Conversions.ToString(row.PurchasePrice) + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(2381) + Conversions.ToString(row.SalePrice) + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(20046) + Conversions.ToString(row.Stock) + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(2335) + Conversions.ToString(row.MinimumStock) + ResourceStrings.Get(2250);
                values = values + ResourceStrings.Get(20065) + Conversions.ToString(row.Position) + ResourceStrings.Get(2250);
                // Each row is inserted on its own call, tagged with productCode and isNewRecord.
                database.Insert_BD_Local(ResourceStrings.Get(20080), values, productCode, isNewRecord, "");
            }
        }

        private void UpdateAndReloadGrid()
        {
            // Builds one field assignment from a configured value. The update's condition is keyed
            // on productId, and statusCode is passed along with it.
            string values = ResourceStrings.Get(3129) + Conversions.ToString(ConfigFlagReader.Read(31896)) + ResourceStrings.Get(2250);
            database.Update_BD_Local(ResourceStrings.Get(2724), values, productCode, isNewRecord, ResourceStrings.Get(2762) + Conversions.ToString(productId), ConfigFlagReader.Read(31900) != 0, ResourceStrings.Get(3144), "", "", statusCode);
            // The grid and binding source are passed by ref, so the reload can replace them.
            // MostrarProducto then refreshes the fields shown.
            principal.cargarGridProductos(conexion, ref grid_Productos, ref productBindingSource, ConfigFlagReader.Read(31904) != 0, ConfigFlagReader.Read(31908) != 0, ConfigFlagReader.Read(31912) != 0, ConfigFlagReader.Read(31916) != 0, ConfigFlagReader.Read(31920) != 0);
            MostrarProducto();
        }

        private bool ValidateForm()
        {
            // The checks are nested in order: code length, name length, supplier tag, section tag,
            // then row count. The first failure shows its message and returns a configured flag.
            // Code and name failures also move focus to the failing textbox.
            if (txtcodigo.Text.Length > ConfigFlagReader.Read(31924))
            {
                if (txtnombre.Text.Length > ConfigFlagReader.Read(31928))
                {
                    // Tag is an object, so the comparison uses the late-bound operator with a
                    // configured compare mode.
                    if (Operators.ConditionalCompareObjectGreater(lblNomProveedor.Tag, ConfigFlagReader.Read(31932), ConfigFlagReader.Read(31936) != 0))
                    {
                        if (Operators.ConditionalCompareObjectGreater(lblNomSeccion.Tag, ConfigFlagReader.Read(31940), ConfigFlagReader.Read(31944) != 0))
                        {
                            if (tallaColorRows.Count > ConfigFlagReader.Read(31948))
                            {
                                return ConfigFlagReader.Read(31952) != 0;
                            }
                            Interaction.MsgBox(ResourceStrings.Get(20111), (MsgBoxStyle)ConfigFlagReader.Read(31956), ResourceStrings.Get(3670));
                            // When there are no size/colour rows, the colour panel is opened by
                            // calling its click handler directly.
                            ShowColorPanel(btcolores, EventArgs.Empty);
                            return ConfigFlagReader.Read(31960) != 0;
                        }
                        Interaction.MsgBox(ResourceStrings.Get(3695), (MsgBoxStyle)ConfigFlagReader.Read(31964), ResourceStrings.Get(3670));
                        return ConfigFlagReader.Read(31968) != 0;
                    }
                    Interaction.MsgBox(ResourceStrings.Get(3762), (MsgBoxStyle)ConfigFlagReader.Read(31972), ResourceStrings.Get(3670));
                    return ConfigFlagReader.Read(31976) != 0;
                }
                Interaction.MsgBox(ResourceStrings.Get(3945), (MsgBoxStyle)ConfigFlagReader.Read(31980), ResourceStrings.Get(3670));
                txtnombre.Focus();
                return ConfigFlagReader.Read(31984) != 0;
            }
            Interaction.MsgBox(ResourceStrings.Get(4000), (MsgBoxStyle)ConfigFlagReader.Read(31988), ResourceStrings.Get(3670));
            txtcodigo.Focus();
            return ConfigFlagReader.Read(31992) != 0;
        }

        private void OnPickColorClick(object sender, EventArgs e)
        {
            PickColor();
        }

        private void PickColor()
        {
            ColorDialog dialog = new ColorDialog();
            if ((int)dialog.ShowDialog() == ConfigFlagReader.Read(31996))
            {
                // The colour is stored as its signed ARGB integer in text form. For example,
                // opaque red gives -65536, which goes into picColor.Tag, while the picture and the
                // sample label take the colour itself.
                string colorValue = Conversions.ToString(dialog.Color.ToArgb());
                if (colorValue.Length > ConfigFlagReader.Read(32000))
                {
                    picColor.Tag = colorValue;
                    picColor.BackColor = dialog.Color;
                    lblEjemploColor.BackColor = dialog.Color;
                    // A colour pick marks the form as changed only while editing is allowed and
                    // active.
                    if (canModify && isEditing)
                    {
                        ModoCambios();
                    }
                }
            }
        }

        private void OnPickImageClick(object sender, EventArgs e)
        {
            PickImage();
        }

        private void PickImage()
        {
            OpenFileDialog dialog = new OpenFileDialog();
            dialog.Title = ResourceStrings.Get(4055);
            // The dialog starts in the application's startup folder, and a config flag decides
            // whether the current directory is restored afterwards.
            dialog.InitialDirectory = Application.StartupPath;
            dialog.Filter = ResourceStrings.Get(4118);
            dialog.FilterIndex = ConfigFlagReader.Read(32004);
            dialog.RestoreDirectory = ConfigFlagReader.Read(32008) != 0;
            if ((int)dialog.ShowDialog() == ConfigFlagReader.Read(32012))
            {
                string fileName = dialog.FileName;
                if (fileName.Length > ConfigFlagReader.Read(32016))
                {
                    // The chosen path is kept in the Tag before the image is loaded from that
                    // file.
                    picImagen.Tag = fileName;
                    picImagen.Load(fileName);
                    if (canModify && isEditing)
                    {
                        ModoCambios();
                    }
                }
            }
        }

        private void OnNumericKeyPress(object sender, KeyPressEventArgs e)
        {
            // The typed character is replaced by whatever Comprobaciones returns for it, given the
            // sender and the decimales setting.
            e.KeyChar = new Comprobaciones().textoNumerico(e.KeyChar, sender, decimales);
        }

        private void OnDigitsKeyPress(object sender, KeyPressEventArgs e)
        {
            // This works like the numeric handler, but without a sender or a decimals setting.
            e.KeyChar = new Comprobaciones().textoSoloNumeros(e.KeyChar);
        }

        /// <summary>
        /// This one change handler is shared by the form's input fields. It marks changes under the
        /// same two conditions as the pickers.
        /// </summary>
        private void OnFieldChanged(object sender, EventArgs e)
        {
            if (canModify && isEditing)
            {
                ModoCambios();
            }
        }

        private void ShowColorPanel(object sender, EventArgs e)
        {
            // Both the size and colour panels are hidden first, and the price panel is closed
            // through its own close handler. Only after that is the colour panel moved onto Panel1
            // and shown, and a button highlighted by a configured index.
            frTallas.Visible = ConfigFlagReader.Read(32020) != 0;
            frColores.Visible = ConfigFlagReader.Read(32024) != 0;
            ClosePricePanel(btCerrarPrecios, EventArgs.Empty);
            frColores.Location = Panel1.Location;
            frColores.Visible = ConfigFlagReader.Read(32028) != 0;
            Panel1.Visible = ConfigFlagReader.Read(32032) != 0;
            HighlightPanelButton(ConfigFlagReader.Read(32036));
        }

        private void ShowSizePanel(object sender, EventArgs e)
        {
            // This mirrors ShowColorPanel, but frTallas is the panel moved onto Panel1's position.
            frTallas.Visible = ConfigFlagReader.Read(32040) != 0;
            frColores.Visible = ConfigFlagReader.Read(32044) != 0;
            ClosePricePanel(btCerrarPrecios, EventArgs.Empty);
            frTallas.Location = Panel1.Location;
            frTallas.Visible = ConfigFlagReader.Read(32048) != 0;
            Panel1.Visible = ConfigFlagReader.Read(32052) != 0;
            HighlightPanelButton(ConfigFlagReader.Read(32056));
        }

        private void ShowPricePanel(object sender, EventArgs e)
        {
            // Unlike the other two panels, this one does not call ClosePricePanel. It sets
            // frPrecios visibility directly and refreshes the size/colour list grid before moving
            // the panel.
            frTallas.Visible = ConfigFlagReader.Read(32060) != 0;
            frColores.Visible = ConfigFlagReader.Read(32064) != 0;
            frPrecios.Visible = ConfigFlagReader.Read(32068) != 0;
            MuestraGridListaTallasColores(ConfigFlagReader.Read(32072) != 0);
            frPrecios.Location = Panel1.Location;
            frPrecios.Visible = ConfigFlagReader.Read(32076) != 0;
            Panel1.Visible = ConfigFlagReader.Read(32080) != 0;
            HighlightPanelButton(ConfigFlagReader.Read(32084));
        }
    }
}
