using System;
using System.IO;

namespace FileSearch
{

	
	public class FileSearch
	{
		public delegate void FileFound(string fileName);
		
		/// <summary>
		/// When true, each Search call returns at entry; set from a callback, it halts the walk at
		/// the next directory, not within the current file list.
		/// </summary>
		public bool m_Status;
		
		
		public bool Status
		{
			get
			{
				return m_Status;
			}
			set
			{
				m_Status = value;
			}
		}
		
		private FileFound m_callback;

		
		private string m_filter;
		public string Filter
		{
			get
			{
				return m_filter;
			}
			set
			{
				m_filter = value;
			}
		}
		
		private bool m_recursive;
		public bool Recursive
		{
			get
			{
				return m_recursive;
			}
			set
			{
				m_recursive = value;
			}
		}
		
		private string m_startingDirectory;
		public string StartDirectory
		{
			get
			{
				return m_startingDirectory;
			}
			set
			{
				m_startingDirectory = value;
			}
		}
		
		public FileFound Callback
		{
			get
			{
				return m_callback;
			}
			set
			{
				m_callback = value;
			}
		}
		
		public FileSearch()
		{
			m_Status = false;
		}
		
		public void StartSearch()
		{
			// The filter and directory go straight to Directory.GetFiles; with Recursive false
			// only the starting directory is listed.
			this.Search(m_filter, m_startingDirectory, m_recursive);
		}
		
		private void Search(string fileFilter, string startDirectory, bool recursiveSearch)
		{
			if (Status)
			{
				return;
			}
			
			string[] asFilenames;
			string[] asDirectories;

			// Any exception here, from listing or from the callback, ends this directory's file
			// reporting, but the subdirectory pass below still runs.
			try
			{
				asFilenames = Directory.GetFiles(startDirectory, fileFilter);
				
				foreach (var currentFilename in asFilenames)
				{
					m_callback(currentFilename);
				}
			}
			catch (Exception)
			{
				
			}
			
			try
			{
			if (recursiveSearch)
			{
				
				// Depth-first: each subdirectory is searched fully before the next; errors inside
				// a nested call are caught there, so its siblings continue.
				asDirectories = Directory.GetDirectories(startDirectory);
				
				foreach (var currentDirectory in asDirectories)
				{
					Search(fileFilter, currentDirectory, recursiveSearch);
				}
			}
			}
			catch (Exception)
			{
			}
		}
	}
}
