using System;
using System.Drawing;
using System.Windows.Forms;

namespace Productos
{
    /// <summary>Builds the controls of the part's layouts (their designers are missing), each placed on its parent.</summary>
    internal static class Disposicion
    {
        internal static Label Etiqueta(Control padre, string nombre, string texto, int x, int y)
        {
            var etiqueta = new Label { Name = nombre, Text = texto, Location = new Point(x, y), AutoSize = true };
            padre.Controls.Add(etiqueta);
            return etiqueta;
        }

        internal static Panel Marco(Control padre, string nombre, int x, int y, int ancho, int alto, bool visible = true)
        {
            var marco = new Panel { Name = nombre, Location = new Point(x, y), Size = new Size(ancho, alto), Visible = visible };
            padre.Controls.Add(marco);
            return marco;
        }

        internal static Button Boton(Control padre, string nombre, string texto, int x, int y, EventHandler pulsar)
        {
            var boton = new Button { Name = nombre, Text = texto, Location = new Point(x, y), Size = new Size(100, 32) };
            if (pulsar != null)
                boton.Click += pulsar;
            padre.Controls.Add(boton);
            return boton;
        }

        /// <summary>A text box with its caption above it.</summary>
        internal static TextBox Caja(Control padre, string nombre, string rotulo, int x, int y, int ancho)
        {
            Etiqueta(padre, "", rotulo, x, y);
            var caja = new TextBox { Name = nombre, Location = new Point(x, y + 18), Width = ancho };
            padre.Controls.Add(caja);
            return caja;
        }

        /// <summary>A combo with its caption above it.</summary>
        internal static ComboBox Combo(Control padre, string nombre, string rotulo, int x, int y, int ancho, ComboBoxStyle estilo)
        {
            Etiqueta(padre, "", rotulo, x, y);
            var combo = new ComboBox { Name = nombre, Location = new Point(x, y + 18), Width = ancho, DropDownStyle = estilo };
            padre.Controls.Add(combo);
            return combo;
        }

        /// <summary>Places a control, named, with its width.</summary>
        internal static T Colocar<T>(Control padre, T control, string nombre, int x, int y, int ancho) where T : Control
        {
            control.Name = nombre;
            control.Location = new Point(x, y);
            control.Width = ancho;
            padre.Controls.Add(control);
            return control;
        }

        /// <summary>A touch panel of tiles.</summary>
        internal static PanelTactil.PanelTactil Tactil(Control padre, string nombre, int x, int y, int ancho, int alto)
        {
            var panel = new PanelTactil.PanelTactil { Name = nombre, Location = new Point(x, y), Size = new Size(ancho, alto) };
            padre.Controls.Add(panel);
            return panel;
        }
    }
}
