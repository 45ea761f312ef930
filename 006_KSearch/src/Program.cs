using System;
using System.Windows.Forms;

namespace KSearch
{
	static class Program
	{
		/// <summary>
		/// Punto de entrada: abre el formulario de busqueda de terminales.
		/// </summary>
		[STAThread]
		static void Main()
		{
			Application.EnableVisualStyles();
			Application.SetCompatibleTextRenderingDefault(false);
			Application.Run(new frmKSearch());
		}
	}
}
