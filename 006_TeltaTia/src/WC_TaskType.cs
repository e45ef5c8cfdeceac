/*
 * Describes one kind of task: its name, description, display colours as strings, a cost-centre id,
 * an inactive flag, and creation and change dates. Each setter stores the value and then passes
 * the property's name to the inherited OnPropertyChanged. Each property is tagged
 * WC_DataStructure(true), which sets PropertyRequiresDatabasePersistence and leaves
 * permitNullUpdate and enumKeyProperty false.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
	public class WC_TaskType : WC_DataStructureBase
	{   
		private string mstr_TaskType="";      
		[WC_DataStructure(true)]
		public string TaskType
		{
			get
			{
				return mstr_TaskType;
			}
			set
			{
				mstr_TaskType = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskType"));
			}
		}

		private string mstr_Descr="";      
		[WC_DataStructure(true)]
		public string Descr
		{
			get
			{
				return mstr_Descr;
			}
			set
			{
				mstr_Descr = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
			}
		}

		/// <summary>
		/// DateTime.Today is midnight of the day the object is built, so both dates carry no time
		/// of day until a caller sets them.
		/// </summary>
		private DateTime mdte_DateCreated=DateTime.Today;      
		[WC_DataStructure(true)]
		public DateTime DateCreated
		{
			get
			{
				return mdte_DateCreated;
			}
			set
			{
				mdte_DateCreated = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
			}
		}

		private DateTime mdte_DateChanged=DateTime.Today;      
		[WC_DataStructure(true)]
		public DateTime DateChanged
		{
			get
			{
				return mdte_DateChanged;
			}
			set
			{
				mdte_DateChanged = value;
				OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
			}
		}

		/// <summary>
		/// Colours are kept as plain strings that are neither parsed nor checked here. An empty
		/// string is the starting value.
		/// </summary>
		private string mstr_FontColor="";      
		[WC_DataStructure(true)]
		public string FontColor
		{
			get
			{
				return mstr_FontColor;
			}
			set
			{
				mstr_FontColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("FontColor"));
			}
		}

		private string mstr_BackColor="";      
		[WC_DataStructure(true)]
		public string BackColor
		{
			get
			{
				return mstr_BackColor;
			}
			set
			{
				mstr_BackColor = value;
				OnPropertyChanged(new PropertyChangedEventArgs("BackColor"));
			}
		}

		/// <summary>
		/// Starts at 0 until a caller assigns an id.
		/// </summary>
		private int mint_CostCenterID=0;      
		[WC_DataStructure(true)]
		public int CostCenterID
		{
			get
			{
				return mint_CostCenterID;
			}
			set
			{
				mint_CostCenterID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("CostCenterID"));
			}
		}

		private bool mbol_Inactive=false;      
		[WC_DataStructure(true)]
		public bool Inactive
		{
			get
			{
				return mbol_Inactive;
			}
			set
			{
				mbol_Inactive = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Inactive"));
			}
		}
	}
}
