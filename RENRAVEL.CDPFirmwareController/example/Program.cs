using System;
using System.IO;
using System.IO.Ports;
using System.Text;
using System.Threading;
using RENRAVEL.CDPFirmwareController;

namespace CDPExample
{
	/// <summary>
	/// The caller's part: opens the port named on the command line, asks the CDP for its version,
	/// sends a few display commands and a line of text and, when a firmware file is named, uploads it.
	/// </summary>
	class Program
	{
		static void Main(string[] args)
		{
			if (args.Length < 1)
			{
				Console.WriteLine("usage: CDPExample PORT [FIRMWARE-HEX-TEXT-FILE]");
				return;
			}
			ManualResetEvent m_cVersion = new ManualResetEvent(false);
			ManualResetEvent m_cDownloadEnded = new ManualResetEvent(false);

			Controller cController = new Controller(new SerialPort(args[0]));
			bool bDownloading = false;

			cController.CommandProcessingCompleted += (_objSender, _cEventArgs) =>
			{
				Console.WriteLine("Command done: " + _cEventArgs.WorkingCommandType);
				// After "Complete..." the controller initializes the display: the download has ended.
				if (bDownloading && _cEventArgs.WorkingCommandType == CDPCommandType.InitializeDisplay)
					m_cDownloadEnded.Set();
			};
			cController.ExtendedCommandProcessingCompleted += (_objSender, _cEventArgs) =>
			{
				if (_cEventArgs.ResultData is Controller.FirmwareUpdatingData)
				{
					Controller.FirmwareUpdatingData stData = (Controller.FirmwareUpdatingData)_cEventArgs.ResultData;
					Console.WriteLine("Firmware: " + stData.m_strMessage + " " + stData.m_intCurrentCnt + "/" + stData.m_intTotalCnt);
					if (!stData.m_bIsRunning && stData.m_strMessage != "Complete...")
						m_cDownloadEnded.Set();
				}
				else
				{
					Console.WriteLine("Version: " + _cEventArgs.ResultData);
					m_cVersion.Set();
				}
			};

			cController.ExtendedCommandFirmware(ExtendedCDPCommandType.VersionCheck);
			m_cVersion.WaitOne(5000);

			cController.CommandFirmware(CDPCommandType.InitializeDisplay);
			cController.CommandFirmware(CDPCommandType.ClearScreen);
			cController.CommandFirmware(Encoding.ASCII.GetBytes("Hello from the example"));
			cController.CommandFirmware(CDPCommandType.MoveCursorToBottomPosition);
			cController.CommandFirmware(CDPCommandType.SelectCursorDisplay);

			if (args.Length > 1)
			{
				// The firmware file is hex text: its lines are joined into one string of hex characters.
				bDownloading = true;
				cController.SetFirmwareData(new StringBuilder(string.Concat(File.ReadAllLines(args[1]))));
				cController.ExtendedCommandFirmware(ExtendedCDPCommandType.FirmwareDownload);
				m_cDownloadEnded.WaitOne();
			}
			cController.Dispose();
		}
	}
}
