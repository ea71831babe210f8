/*
 * A web control that stores a Text string but renders only the markup of a new, default TextBox.
 */
using System.Web;
using System.Web.UI.WebControls;
using System.Web.UI;

namespace WebControlLibrary1
{
    public partial class WebCustomControl1 : WebControl
    {
        private string text;

        public string Text
        {
            get { return text; }
            set { text = value; }
        }

        protected override void Render(HtmlTextWriter output)
        {
            // A new TextBox is built on each render, and Text is not copied onto it.
            TextBox textbox = new TextBox();
            textbox.RenderControl(output);
        }
    }
}
