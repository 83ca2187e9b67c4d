namespace Productos {
    using System.Windows.Forms;
    using System;
    using Utilidades;
    using Utilidades.ColeccionLista;
    using ConfRegional;
    using PanelTactil;

    public partial class frm_Principal : global::System.Windows.Forms.Form {
        internal virtual Label Label32 {
            get {
                return this.label32;
            }
            set {
                this.label32 = value;
            }
        }
        private Label label32;

        private class ProductData {
            private string text1;
            private string text2;
            private string text3;
            private string text4;
            private string text5;

            public ProductData (
                global::System.String text1,
                global::System.String text2,
                global::System.String text3,
                global::System.String text4,
                global::System.String text5
            ) {
                this.text1 = text1;
                this.text2 = text2;
                this.text3 = text3;
                this.text4 = text4;
                this.text5 = text5;
            }

            public string Text1 {
                get {
                    return this.text1;
                }
            }

            public string Text2 {
                get {
                    return this.text2;
                }
            }

            public string Text3 {
                get {
                    return this.text3;
                }
            }

            public string Text4 {
                get {
                    return this.text4;
                }
            }

            public string Text5 {
                get {
                    return this.text5;
                }
            }
        }

        private class ProductSummary {
            private string text1;
            private string text2;
            private string text3;
            private string text4;
            private string text5;

            public ProductSummary (
                global::System.String text1,
                global::System.String text2,
                global::System.String text3,
                global::System.String text4,
                global::System.String text5
            ) {
                this.text1 = text1;
                this.text2 = text2;
                this.text3 = text3;
                this.text4 = text4;
                this.text5 = text5;
            }

            public string Text1 {
                get {
                    return this.text1;
                }
            }

            public string Text2 {
                get {
                    return this.text2;
                }
            }

            public string Text3 {
                get {
                    return this.text3;
                }
            }

            public string Text4 {
                get {
                    return this.text4;
                }
            }

            public string Text5 {
                get {
                    return this.text5;
                }
            }
        }
    }
}
