/*
 * A window holding a single list box that fills it and starts hidden; both fields are public for
 * other code to use.
 */
namespace WinPlay.Net
{
    using System.ComponentModel;
    using System.Windows.Forms;

    [DesignerCategory("Form")]
    public class FormPlayList : Form
    {
        public System.Windows.Forms.ListBox listBox1;
        public Form1 frmmain;

        public FormPlayList()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.listBox1 = new System.Windows.Forms.ListBox();
            base.SuspendLayout();
            this.listBox1.Dock = DockStyle.Fill;
            this.listBox1.Name = "listBox1";
            this.listBox1.TabIndex = 0;
            this.listBox1.Visible = false;
            base.Controls.Add(this.listBox1);
            base.Name = "FormPlayList";
            // Form1 places this window under itself before showing it.
            base.StartPosition = FormStartPosition.Manual;
            this.Text = "FormPlayList";
            base.ResumeLayout(false);
        }
    }
}
