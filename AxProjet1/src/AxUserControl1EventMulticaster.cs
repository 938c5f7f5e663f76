/*
 * Receives MouseIn and PictureClick calls and re-raises each one as an event on the owning
 * AxUserControl1, with that control as sender and empty EventArgs.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxProjet1
{
	/// <summary>
	/// ClassInterfaceType.None stops COM from generating a class interface for this type.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxUserControl1EventMulticaster: Projet1.__UserControl1
	{
		private AxUserControl1 parent;
		public AxUserControl1EventMulticaster(AxUserControl1 parent)
		{
			this.parent = parent;
		}
		public virtual void MouseIn()
		{
			parent.RaiseOnMouseInEvent(parent, new System.EventArgs());
		}
		public virtual void PictureClick()
		{
			parent.RaiseOnPictureClick(parent, new System.EventArgs());
		}
	}
}
