/*
 * On each Timer5 tick, Form4 sets TextBox6's background to gray.
 */
using Microsoft.CSharp;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace XR25_PC1_172
{
    public partial class Form4 : Form
    {
		/// <summary>
		/// Timer5 is not stopped here, so this repeats each tick.
		/// </summary>
		private void Timer5_Tick(System.Object sender, System.EventArgs e)
		{
			this.TextBox6.BackColor = Color.Gray;
		}

	}
}
