namespace controlArray
{
	using System;
	using System.Collections;
	using System.Windows.Forms;
	
	internal class ControlArrayUtils
	{
		
		public static ArrayList getControlArray(Control frm, string controlName, string separator)
		{
			
			
			// load all controls into array list
			
			int pos;
			
			// controlName contains the name of the
			// array we are looking for
			
			// separator contains the character(s) that
			// separate the name from the array index.
			// This can be any string
			
			ArrayList arrayList = new ArrayList();
			
			string xName;
			
			short maxIndex = -1;
			
			// find max number of array elements
			
			foreach (Control ctl in frm.Controls)
			{
				
				pos = ctl.Name.ToLower().IndexOf(controlName.ToLower() + separator.ToLower());
				
				if (pos == 0)
				{
					
					xName = ctl.Name.Substring(controlName.Length + separator.Length);
					
					if (IsInteger(xName))
					{
						if (Convert.ToInt16(xName) > maxIndex)
							maxIndex = Convert.ToInt16(xName);
						}
					}
				}
			
			{
				
				if (maxIndex > -1)
				{
					
					for (short i = 0; i <= maxIndex; i++)
					{
						
						Control h = getControlFromName(frm, controlName, i, separator);
						
						arrayList.Add(h);
					}
				}
				
				return arrayList;
				}
			}
			
		private static Control getControlFromName(Control frm, string controlName, short index, string separator)
		{
			controlName = controlName + separator + index; // set up control string
			
			foreach (Control ctl in frm.Controls)
			{
				
				if (string.Compare(ctl.Name, controlName, true) == 0)
					return ctl;
				}
			
			return null;
			}
			
		private static bool IsInteger(string Value)
		{
			// check that string contains all digits
			// NOTE: - will return false
			
			if (Value == "")
				return false;
			
			foreach (char c in Value)
			{
				
				if ( ! char.IsDigit(c))
					return false;
				}
			
			return true;
			}
		}
	}
