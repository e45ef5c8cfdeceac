using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Threading;

namespace CymeRix.Views
{
	/// <summary>
	/// Interaction logic for ucFileDownload.xaml
	/// </summary>
	public partial class ucFileDownload : UserControl
	{
		/// <summary>
		/// Dependancy property for the root source directory contains the content the user has to download for an update
		/// </summary>
		public static readonly DependencyProperty RootSourceDirectoryProperty =
				DependencyProperty.Register(nameof(RootSourceDirectory), typeof(string), typeof(ucFileDownload), new PropertyMetadata(""));

		/// <summary>
		/// Dependant property to indicate if the user control has completed its transactions with the user and is done
		/// </summary>
		public static readonly DependencyProperty DoneProperty =
			DependencyProperty.Register(nameof(Done), typeof(bool), typeof(ucFileDownload), new PropertyMetadata(false));

		/// <summary>
		/// Dependancy property for the text for the done button
		/// </summary>
		public static readonly DependencyProperty ButtonTextProperty =
			DependencyProperty.Register(nameof(ButtonText), typeof(string), typeof(ucFileDownload), new PropertyMetadata("Updating..."));

		/// <summary>
		/// Property backing field. For the content id to look for on the website
		/// </summary>
		private string m_contentId;

		/// <summary>
		/// The id of the content the user is looking for on the site.
		/// </summary>
		public string ContentId
		{
			get
			{
				return m_contentId;
			}
			set
			{
				m_contentId = value;
			}
		}
		/// <summary>
		/// A property to the root source directory desired as a dependency property on the user control
		/// </summary>
		public string RootSourceDirectory
		{
			get { return (string)GetValue(RootSourceDirectoryProperty); }
			set { SetValue(RootSourceDirectoryProperty, value); }
		}

		/// <summary>
		/// Property to indicate the control has completed transactions with the user and is done
		/// </summary>
		public bool Done
		{
			get { return (bool)GetValue(DoneProperty); }
			set { SetValue(DoneProperty, value); }
		}
		/// <summary>
		/// Represent the text for the done button of the screen
		/// </summary>
		public string ButtonText
		{
			get { return (string)GetValue(ButtonTextProperty); }
			set { SetValue(ButtonTextProperty, value); }
		}
		/// <summary>
		/// Field to perform the update on the background thread
		/// </summary>
		private BackgroundWorker _updateWorker = new BackgroundWorker();
		/// <summary>
		/// Field to contain the directory location where the assembly Executes
		/// </summary>
		private string _assemblyDirectoryName = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);

		public ucFileDownload()
		{
			InitializeComponent();
			// Bindings in the XAML resolve against this control's own ButtonText and Done
			// properties.
			DataContext = this;
		}

		/// <summary>
		/// Do the updater logic
		/// </summary>
		private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
		{
			initWebBrowser();
			_updateWorker.DoWork += updateWorker_DoWork;
			Done = false;
			// The worker receives the directory as its argument, which is read once here when the
			// control loads.
			_updateWorker.RunWorkerAsync(RootSourceDirectory);
		}

		/// <summary>
		/// Run the updater logic on another thread
		/// </summary>
		private void updateWorker_DoWork(object sender, DoWorkEventArgs e)
		{
			runUpdate(e.Argument.ToString());
		}

		/// <summary>
		/// Runs the update logic to close belbenix connect and wait until it is closed, and then copy the files from the source directory to the
		/// destination
		/// </summary>
		/// <param name="rootSourceDirectory">The rootSourceDirectory to copy its contents from</param>
		private void runUpdate(string rootSourceDirectory)
		{
			try
			{
				// With no source folder nothing is done and Done stays false, so the launch button
				// stays disabled.
				if (string.IsNullOrEmpty(rootSourceDirectory))
					return;

				var selvaTixProcess = Process.GetProcessesByName("selvatix");
				var belbenixStartProcess = Process.GetProcessesByName("belbenix_start");
				// Both process names are killed so neither can keep install files locked during
				// the copy.
				if (selvaTixProcess.Any() || belbenixStartProcess.Any())
				{
					foreach (var p in selvaTixProcess)
					{
						p.Kill();
					}

					foreach (var p in belbenixStartProcess)
					{
						p.Kill();
					}
				}

				while (true)
				{
					// Dependency properties belong to the UI thread, so the worker must marshal
					// every change through the Dispatcher.
					Dispatcher.Invoke(() =>
					{
						ButtonText = "Closing BelbeNix Connect...";
					});
					selvaTixProcess = Process.GetProcessesByName("selvatix");
					belbenixStartProcess = Process.GetProcessesByName("belbenix_start");
					// The process lists are taken before the sleep, so the loop exits only on a
					// check that found none running. Each pass waits 2.5 seconds, so install
					// starts at least 2.5 seconds after this point even when nothing was running.
					Thread.Sleep(2500);
					if (!selvaTixProcess.Any() && !belbenixStartProcess.Any())
						break;
				}

				Dispatcher.Invoke(() =>
				{
					ButtonText = "Installing...";
				});

				// A relative rootSourceDirectory is resolved under the updater's own folder, and
				// that folder is also the install destination. If rootSourceDirectory is absolute,
				// Path.Combine returns it unchanged.
				copyTempFiles(Path.Combine(_assemblyDirectoryName, rootSourceDirectory), _assemblyDirectoryName);
				Dispatcher.Invoke(() =>
				{
					// Setting Done enables the button through its binding only after every file
					// has moved.
					Done = true;
					ButtonText = "Update Complete. Launch BelbeNix Connect.";
				});
			}
			catch (Exception ex)
			{
				// This runs on the worker thread and catches every failure from closing, waiting
				// or copying. It reports the failure and then shuts the updater down.
				MessageBox.Show("Could not update BelbeNix Connect. Please contact support to update the application." + Environment.NewLine + ex.Message, "Update Exception");
				Application.Current.Shutdown();
			}
		}

		/// <summary>
		/// Recursive function to copy all source files into the destination directories
		/// </summary>
		/// <param name="dir">The source directory to copy</param>
		/// <param name="destination">The destination directory to receive the copied contents</param>
		private void copyTempFiles(string dir, string destination)
		{
			var files = Directory.GetFiles(dir);

			if (!Directory.Exists(destination))
				Directory.CreateDirectory(destination);

			//copy and delete files
			foreach (var file in files)
			{
				string newLocation = Path.Combine(destination, Path.GetFileName(file));
				File.Copy(file, newLocation, true);
				// Each source file is removed right after its copy, so after a failure the source
				// holds only files not yet moved. The overwrite flag lets updated files replace
				// installed ones.
				File.Delete(file);
			}

			//copy directory structure
			foreach (var newDir in Directory.GetDirectories(dir, "*", SearchOption.TopDirectoryOnly))
			{
				string newDestination = Path.Combine(destination, Path.GetFileName(newDir));
				string newSourceDir = Path.Combine(dir, Path.GetFileName(newDir));
				// The recursion mirrors each subfolder under the destination, creating it when
				// needed.
				copyTempFiles(newSourceDir, newDestination);
			}

			// This delete is not recursive. It succeeds only because every file and subfolder has
			// already been moved out above, and it throws if anything remains.
			Directory.Delete(dir);
		}

		/// <summary>
		/// Set the belbenixs content page to hit up the content id passed in
		/// </summary>
		private void initWebBrowser()
		{
			//set the page to the content id desired
			string pageUrl = @"http://content.example/External/WCPages/WCWebContent/WebContentPage.aspx?ContentID={0}";
			// A null ContentId formats as an empty value in the query string.
			pageUrl = string.Format(pageUrl, ContentId);
			wbWebBrowser.Navigate(pageUrl);
			tbInfoText.Text = "Belbenix is attempting to update your installation of BelbeNix Connect";
		}

		private void btnApplicationUpdated_Click(object sender, RoutedEventArgs e)
		{
			string selvatixDir = _assemblyDirectoryName + @"\selvatix.exe";
			Process process = new Process();
			process.StartInfo = new System.Diagnostics.ProcessStartInfo(selvatixDir);
			// The relaunched application receives the -updater argument.
			process.StartInfo.Arguments = string.Format("-updater");
			process.Start();
			//close the application
			Application.Current.Shutdown();
		}
	}
}
