/*
 * Each Timer5 tick sets TextBox6's background to gray and leaves the timer running.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace XR25_PC1_174
{
    public partial class Form4 : Form
    {
        private void Timer5_Tick(object sender, EventArgs e)
        {
            TextBox6.BackColor = Color.Gray;
        }
    }
}
