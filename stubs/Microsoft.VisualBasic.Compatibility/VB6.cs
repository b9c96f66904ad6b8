// Stand-in for the VB6 compatibility library (namespace Microsoft.VisualBasic.Compatibility.VB6):
// the control arrays CheckBoxArray and RadioButtonArray that the designer code fills with SetIndex,
// and Support.GetItemString; only the members the programs call.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
	/// <summary>Check boxes by index; CheckStateChanged is raised for each member, the member as sender.</summary>
	public class CheckBoxArray : Component, ISupportInitialize
	{
		private readonly Dictionary<short, CheckBox> items = new Dictionary<short, CheckBox>();

		public event EventHandler CheckStateChanged;

		public CheckBoxArray(IContainer container)
		{
			container.Add(this);
		}

		public CheckBox this[short index] => items[index];

		public void SetIndex(CheckBox control, short index)
		{
			items[index] = control;
			control.CheckStateChanged += (sender, e) => CheckStateChanged?.Invoke(sender, e);
		}

		public short GetIndex(CheckBox control)
		{
			foreach (var item in items)
				if (item.Value == control)
					return item.Key;
			return -1;
		}

		public void BeginInit() { }

		public void EndInit() { }
	}

	/// <summary>Radio buttons by index; CheckedChanged is raised for each member, the member as sender.</summary>
	public class RadioButtonArray : Component, ISupportInitialize
	{
		private readonly Dictionary<short, RadioButton> items = new Dictionary<short, RadioButton>();

		public event EventHandler CheckedChanged;

		public RadioButtonArray(IContainer container)
		{
			container.Add(this);
		}

		public RadioButton this[short index] => items[index];

		public void SetIndex(RadioButton control, short index)
		{
			items[index] = control;
			control.CheckedChanged += (sender, e) => CheckedChanged?.Invoke(sender, e);
		}

		public short GetIndex(RadioButton control)
		{
			foreach (var item in items)
				if (item.Value == control)
					return item.Key;
			return -1;
		}

		public void BeginInit() { }

		public void EndInit() { }
	}

	public static class Support
	{
		/// <summary>
		/// The text of the list's item at index; empty past the last item, as the callers' loops
		/// run to Items.Count.
		/// </summary>
		public static string GetItemString(ComboBox list, int index)
		{
			return index < list.Items.Count ? list.GetItemText(list.Items[index]) : "";
		}
	}
}
