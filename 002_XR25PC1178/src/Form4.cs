/*
 * Each Timer5 tick sets TextBox6's background to gray, whatever color it had before.
 */
namespace XR25_PC1_178
{
    public partial class Form4 : System.Windows.Forms.Form
    {
        private void Timer5_Tick(object sender, System.EventArgs e)
        {
            TextBox6.BackColor = System.Drawing.Color.Gray;
        }
    }
}
