using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;

namespace FileSearch
{

	
	public class FileSearch
	{
		public delegate void FileFound(string fileName);
		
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
			this.Search(m_filter, m_startingDirectory, m_recursive);
		}
		
		private void Search(string fileFilter, string startDirectory, bool recursiveSearch)
		{
			const bool not_m_Status = true;
			if (Status == not_m_Status)
			{
				return;
			}
			
			string dirfile;
			string[] asFilenames;
			string[] asDirectories;
			string dir;

			try
			{
				asFilenames = Directory.GetFiles(startDirectory, fileFilter);
				
				foreach (var currentFilename in asFilenames)
				{
					dirfile = Conversions.ToString(currentFilename);
					
					m_callback(dirfile);
				}
			}
			catch (Exception excep)
			{
				
			}
			
			try
			{
			if (recursiveSearch == true)
			{
				
				asDirectories = Directory.GetDirectories(startDirectory);
				
				foreach (var currentDirectory in asDirectories)
				{
					dir = Conversions.ToString(currentDirectory);
					
					Search(fileFilter, dir, recursiveSearch);
				}
			}
			}
			catch (Exception excep)
			{
			}
		}
	}
}
