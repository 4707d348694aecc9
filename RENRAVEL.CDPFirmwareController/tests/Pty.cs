using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Threading;

namespace RENRAVEL.CDPFirmwareController.Tests
{
	/// <summary>
	/// The CDP's end of the cable for a test: a pseudo-terminal whose far end (Path) the controller
	/// opens. The test reads what the controller sent and writes the display's answers.
	/// </summary>
	public sealed class Pty : IDisposable
	{
		[DllImport("libc.so.6")] static extern int posix_openpt(int flags);
		[DllImport("libc.so.6")] static extern int grantpt(int fd);
		[DllImport("libc.so.6")] static extern int unlockpt(int fd);
		[DllImport("libc.so.6")] static extern IntPtr ptsname(int fd);
		[DllImport("libc.so.6")] static extern int open(string path, int flags);
		[DllImport("libc.so.6")] static extern int close(int fd);
		[DllImport("libc.so.6")] static extern nint read(int fd, byte[] buf, nint count);
		[DllImport("libc.so.6")] static extern nint write(int fd, byte[] buf, nint count);

		public readonly string Path;
		private readonly int m_intMaster;
		private readonly int m_intSlave;

		public Pty()
		{
			// O_RDWR | O_NOCTTY | O_NONBLOCK
			m_intMaster = posix_openpt(2 | 0x100 | 0x800);
			grantpt(m_intMaster);
			unlockpt(m_intMaster);
			Path = Marshal.PtrToStringAnsi(ptsname(m_intMaster));
			// Held open so that the line stays up whatever the controller does with its end.
			m_intSlave = open(Path, 2 | 0x100);
		}

		/// <summary>The next count bytes the controller sends; fewer if none come for two seconds.</summary>
		public byte[] Read(int count)
		{
			List<byte> lstData = new List<byte>();
			byte[] byteBuffer = new byte[1];
			DateTime dtEnd = DateTime.Now.AddSeconds(2);
			while (lstData.Count < count && DateTime.Now < dtEnd)
			{
				if (read(m_intMaster, byteBuffer, 1) == 1)
				{
					lstData.Add(byteBuffer[0]);
					dtEnd = DateTime.Now.AddSeconds(2);
				}
				else
					Thread.Sleep(1);
			}
			return lstData.ToArray();
		}

		public void Write(params byte[] byteData)
		{
			write(m_intMaster, byteData, byteData.Length);
		}

		public void Dispose()
		{
			close(m_intSlave);
			close(m_intMaster);
		}
	}
}
