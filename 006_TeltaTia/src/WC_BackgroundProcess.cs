/*
 * Tracks one background job: its id, description, start and completion times, a completion flag, a
 * thread id and a flag asking the application not to close before it finishes. Its setters raise
 * no notification, despite the base class.
 */
using System;
namespace TeltaTia
{
	public class WC_BackgroundProcess : WC_DataStructureBase {
		#region " Fields "
		private int mint_ID = 0;
		public int ID {
			get { return mint_ID; }
			set { mint_ID = value; }
		}
		/// <summary>
		/// Description starts as null, not empty like the string fields of the other classes.
		/// </summary>
		private string mstr_Description;
		public string Description {
			get { return mstr_Description; }
			set { mstr_Description = value; }
		}
		/// <summary>
		/// Started and Completed each read DateTime.Now at construction, so a new instance shows
		/// nearly equal times whatever Complete says.
		/// </summary>
		private DateTime mdte_Started = DateTime.Now;
		public DateTime Started {
			get { return mdte_Started; }
			set { mdte_Started = value; }
		}
		private DateTime mdte_Completed = DateTime.Now;
		public DateTime Completed {
			get { return mdte_Completed; }
			set { mdte_Completed = value; }
		}
		private bool mbol_Complete = false;
		public bool Complete {
			get { return mbol_Complete; }
			set { mbol_Complete = value; }
		}
		private int mint_ThreadID = 0;
		public int ThreadID {
			get { return mint_ThreadID; }
			set { mint_ThreadID = value; }
		}
		private bool mbol_DoNotCloseApplicationUntilComplete = false;
		public bool DoNotCloseApplicationUntilComplete {
			get { return mbol_DoNotCloseApplicationUntilComplete; }
			set { mbol_DoNotCloseApplicationUntilComplete = value; }
		}
		#endregion
		public WC_BackgroundProcess()
		{
		}
	}
}
