/*
 * Records hours a user booked against a task on a given day: the task id, the user number, the
 * date, the hour count, a description, and audit fields for creation, change and who made the
 * change. Every property is tagged WC_DataStructure(true). Every setter stores the value before
 * passing a name to the inherited OnPropertyChanged, so listeners read the new value when
 * notified.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
	public class WC_TasksUserTime : WC_DataStructureBase
	{   
		private int mint_ID=0;      
		[WC_DataStructure(true)]
		public int ID
		{
			get
			{
				return mint_ID;
			}
			set
			{
				mint_ID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ID"));
			}
		}

		private int mint_TaskID=0;      
		[WC_DataStructure(true)]
		public int TaskID
		{
			get
			{
				return mint_TaskID;
			}
			set
			{
				mint_TaskID = value;
				OnPropertyChanged(new PropertyChangedEventArgs("TaskID"));
			}
		}

		private int mint_Usernum=0;      
		[WC_DataStructure(true)]
		public int Usernum
		{
			get
			{
				return mint_Usernum;
			}
			set
			{
				mint_Usernum = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Usernum"));
			}
		}

		/// <summary>
		/// The backing field is named for a date, but the property is HoursDate. It starts at
		/// midnight of the day the object is built.
		/// </summary>
		private DateTime mdte_Date=DateTime.Today;      
		[WC_DataStructure(true)]
		public DateTime HoursDate
		{
			get
			{
				return mdte_Date;
			}
			set
			{
				mdte_Date = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Date"));
			}
		}

		/// <summary>
		/// Stored as a double, so fractional bookings such as 1.5 hours are kept as given. Nothing
		/// here limits the range or rejects negative values.
		/// </summary>
		private double mdbl_Hours=0;      
		[WC_DataStructure(true)]
		public double Hours
		{
			get
			{
				return mdbl_Hours;
			}
			set
			{
				mdbl_Hours = value;
				OnPropertyChanged(new PropertyChangedEventArgs("Hours"));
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
		/// Free text with no link to Usernum. It stays empty until set.
		/// </summary>
		private string mstr_ChangedBy="";      
		[WC_DataStructure(true)]
		public string ChangedBy
		{
			get
			{
				return mstr_ChangedBy;
			}
			set
			{
				mstr_ChangedBy = value;
				OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy"));
			}
		}
	}
}
