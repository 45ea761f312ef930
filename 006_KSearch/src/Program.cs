using System;
using System.Windows.Forms;

namespace KSearch
{
	static class Program
	{
		/// <summary>
		/// Punto de entrada: abre el formulario de busqueda de terminales. Un argumento opcional
		/// es la direccion IP a la que se busca (por defecto, la de difusion).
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
