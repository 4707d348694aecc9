/*
 * Tests the Controller against a pseudo-terminal whose far end the test plays as the CDP, reading
 * the bytes the controller sends and writing the display's answers. They check that a version
 * reply split across two writes is reported whole, and that each display command sends its bytes
 * and raises one completion event. They also check the firmware upload exchange: ESC F, '^', '$',
 * a handshake reply, blocks of 131 bytes, 0xFF, then '@'. The two failure paths are a wrong
 * handshake and an end that is never acknowledged.
 */
using System;
using System.Collections.Generic;
using System.IO.Ports;
using System.Linq;
using System.Text;
using System.Threading;
using Xunit;

namespace RENRAVEL.CDPFirmwareController.Tests
{
	/// <summary>
	/// The Controller on a line whose CDP end the test plays.
	/// </summary>
	public class ControllerTests
	{
		[Theory]
		[InlineData(8)]
		[InlineData(3)]
		public void VersionCheckReportsTheEightCharacterReply(int _intFirstPart)
		{
			using (Pty cPty = new Pty())
			using (Controller cController = new Controller(new SerialPort(cPty.Path)))
			{
				ManualResetEventSlim cDone = new ManualResetEventSlim();
				CDPFirmwareControllerEventArgs cResult = null;
				cController.ExtendedCommandProcessingCompleted += (_objSender, _cEventArgs) => { cResult = _cEventArgs; cDone.Set(); };
				cController.ExtendedCommandFirmware(ExtendedCDPCommandType.VersionCheck);
				// 0x1B 0x56 is ESC V, the bytes the version request must put on the line first.
				Assert.Equal(new byte[] { 0x1B, 0x56 }, cPty.Read(2));
				// The reply may come in two parts, as a serial line often gives it.
				cPty.Write(Encoding.ASCII.GetBytes("CDP V1.0".Substring(0, _intFirstPart)));
				// With 8 the whole reply goes first and the second write is empty; with 3 the
				// second part comes a second later, so the controller must join both parts.
				Thread.Sleep(1000);
				cPty.Write(Encoding.ASCII.GetBytes("CDP V1.0".Substring(_intFirstPart)));
				Assert.True(cDone.Wait(5000));
				Assert.Equal(ExtendedCDPCommandType.VersionCheck, cResult.WorkingExtendedCommandType);
				Assert.Equal("CDP V1.0", cResult.ResultData);
			}
		}

		[Theory]
		[InlineData(CDPCommandType.MoveCursorLeft, "08")]
		[InlineData(CDPCommandType.MoveCursorRight, "09")]
		[InlineData(CDPCommandType.MoveCursorDown, "0A")]
		[InlineData(CDPCommandType.MoveCursorUp, "1F-0A")]
		[InlineData(CDPCommandType.MoveCursorToHomePosition, "0B")]
		[InlineData(CDPCommandType.MoveCursorToBottomPosition, "1F-42")]
		[InlineData(CDPCommandType.MoveCursorToLeftMostPosition, "0D")]
		[InlineData(CDPCommandType.MoveCursorToRightMostPosition, "1F-0D")]
		[InlineData(CDPCommandType.ClearScreen, "0C")]
		[InlineData(CDPCommandType.ClearCursorLine, "18")]
		[InlineData(CDPCommandType.InitializeDisplay, "1B-40")]
		[InlineData(CDPCommandType.SelectCursorDisplay, "1F-43-01")]
		[InlineData(CDPCommandType.CancelCursorDisplay, "1F-43-00")]
		[InlineData(CDPCommandType.SpecifyOverwriteMode, "1F-01")]
		[InlineData(CDPCommandType.SpecifyVerticalScrollMode, "1F-02")]
		[InlineData(CDPCommandType.SpecifyHorizontalScrollMode, "1F-03")]
		public void EachCommandSendsItsBytesAndIsReported(CDPCommandType _enmCommandType, string _strBytes)
		{
			using (Pty cPty = new Pty())
			using (Controller cController = new Controller(new SerialPort(cPty.Path)))
			{
				List<CDPFirmwareControllerEventArgs> lstEvents = new List<CDPFirmwareControllerEventArgs>();
				cController.CommandProcessingCompleted += (_objSender, _cEventArgs) => lstEvents.Add(_cEventArgs);
				cController.CommandFirmware(_enmCommandType);
				// The expected string has one byte per two hex digits plus a dash between bytes,
				// so the count is Length / 3 + 1: "1F-43-01" has 8 characters, 8 / 3 + 1 = 3
				// bytes, and "08" gives 0 + 1 = 1.
				Assert.Equal(_strBytes, BitConverter.ToString(cPty.Read(_strBytes.Length / 3 + 1)));
				Assert.Equal(_enmCommandType, Assert.Single(lstEvents).WorkingCommandType);
			}
		}

		/// <summary>
		/// Starts a download of the given hex text and plays the CDP up to the end-of-upload
		/// request: '^', the '$' handshake, then each block, answering a wrong sum to the first.
		/// Returns the blocks as they came.
		/// </summary>
		private static List<byte[]> UploadBlocks(Pty _cPty, Controller _cController, string _strHex, List<Controller.FirmwareUpdatingData> _lstProgress, ManualResetEventSlim _cEnded)
		{
			// Every extended result during an upload is taken as FirmwareUpdatingData, and the
			// first one with m_bIsRunning false releases the waiting test.
			_cController.ExtendedCommandProcessingCompleted += (_objSender, _cEventArgs) =>
			{
				Controller.FirmwareUpdatingData stData = (Controller.FirmwareUpdatingData)_cEventArgs.ResultData;
				_lstProgress.Add(stData);
				if (!stData.m_bIsRunning)
					_cEnded.Set();
			};
			_cController.SetFirmwareData(new StringBuilder(_strHex));
			_cController.ExtendedCommandFirmware(ExtendedCDPCommandType.FirmwareDownload);
			// ESC F begins the download; the test then answers '^' and expects '$' before sending
			// the handshake reply.
			Assert.Equal(new byte[] { 0x1B, 0x46 }, _cPty.Read(2));
			_cPty.Write((byte)'^');
			Assert.Equal(new byte[] { (byte)'$' }, _cPty.Read(1));
			_cPty.Write(Encoding.ASCII.GetBytes("CDP01(?"));

			List<byte[]> lstBlocks = new List<byte[]>();
			for (int intBlock = 0; intBlock < 3; intBlock++)
			{
				// Each block is 131 bytes: a zero byte, the block number, 128 data bytes and a
				// one-byte sum.
				lstBlocks.Add(_cPty.Read(131));
				// 0x00 answers the first block with a wrong sum so that it is sent again; 0x7E
				// answers the others.
				_cPty.Write(intBlock == 0 ? (byte)0x00 : (byte)0x7E);
			}
			// After the last accepted block the controller sends 0xFF and waits for the end to be
			// acknowledged.
			Assert.Equal(new byte[] { 0xFF }, _cPty.Read(1));
			return lstBlocks;
		}

		[Fact]
		public void FirmwareUploadSendsEachBlockWithItsSumAndCompletes()
		{
			// 300 hex characters: one full block of 256, then 44 padded with '0'.
			byte[] byteImage = Enumerable.Range(0, 150).Select(i => (byte)(i * 7)).ToArray();
			string strHex = Convert.ToHexString(byteImage);
			using (Pty cPty = new Pty())
			using (Controller cController = new Controller(new SerialPort(cPty.Path)))
			{
				List<Controller.FirmwareUpdatingData> lstProgress = new List<Controller.FirmwareUpdatingData>();
				ManualResetEventSlim cEnded = new ManualResetEventSlim();
				List<byte[]> lstBlocks = UploadBlocks(cPty, cController, strHex, lstProgress, cEnded);

				// 300 hex characters give 150 bytes; padding the hex with '0' to 512 characters
				// adds 106 zero bytes, making two blocks of 128.
				byte[] bytePadded = byteImage.Concat(new byte[106]).ToArray();
				byte[][] byteExpected = { bytePadded.Take(128).ToArray(), bytePadded.Take(128).ToArray(), bytePadded.Skip(128).ToArray() };
				// The resend after the wrong sum keeps its number.
				byte[] byteNumbers = { 0, 0, 1 };
				for (int intBlock = 0; intBlock < 3; intBlock++)
				{
					byte[] byteBlock = lstBlocks[intBlock];
					Assert.Equal(new byte[] { 0, byteNumbers[intBlock] }, byteBlock.Take(2));
					Assert.Equal(byteExpected[intBlock], byteBlock.Skip(2).Take(128));
					// The sum is the low byte of the total: the int total of the 128 bytes is cut
					// to 8 bits by the cast.
					Assert.Equal((byte)byteExpected[intBlock].Sum(b => b), byteBlock[130]);
				}

				cPty.Write((byte)'@');
				Assert.True(cEnded.Wait(5000));
				Assert.Equal(new[] { "Try Updating", "Processing...", "Processing...", "Complete..." }, lstProgress.Select(d => d.m_strMessage));
				// The counts after "Try Updating" are 1, then 2 for the resent block's successor,
				// then 2 at completion, out of 2 blocks.
				Assert.Equal(new[] { 1, 2, 2 }, lstProgress.Skip(1).Select(d => d.m_intCurrentCnt));
				Assert.Equal(2, lstProgress[3].m_intTotalCnt);
				byte[] byteRest = cPty.Read(300);
				// Any repeated 0xFF is skipped; what follows the '@' must be exactly ESC @, the
				// initialize-display command.
				Assert.Equal(new byte[] { 0x1B, 0x40 }, byteRest.SkipWhile(b => b == 0xFF));
			}
		}

		[Fact]
		public void FirmwareUploadFailsWhenTheHandshakeIsWrong()
		{
			using (Pty cPty = new Pty())
			using (Controller cController = new Controller(new SerialPort(cPty.Path)))
			{
				ManualResetEventSlim cEnded = new ManualResetEventSlim();
				Controller.FirmwareUpdatingData stLast = new Controller.FirmwareUpdatingData();
				cController.ExtendedCommandProcessingCompleted += (_objSender, _cEventArgs) =>
				{
					stLast = (Controller.FirmwareUpdatingData)_cEventArgs.ResultData;
					if (!stLast.m_bIsRunning)
						cEnded.Set();
				};
				cController.SetFirmwareData(new StringBuilder(new string('A', 256)));
				cController.ExtendedCommandFirmware(ExtendedCDPCommandType.FirmwareDownload);
				Assert.Equal(new byte[] { 0x1B, 0x46 }, cPty.Read(2));
				cPty.Write((byte)'^');
				Assert.Equal(new byte[] { (byte)'$' }, cPty.Read(1));
				// "CDP01!!" differs from the expected "CDP01(?", so the upload stops with
				// "Response Error" before any block is sent.
				cPty.Write(Encoding.ASCII.GetBytes("CDP01!!"));
				Assert.True(cEnded.Wait(5000));
				Assert.Equal("Response Error", stLast.m_strMessage);
			}
		}

		[Fact]
		public void FirmwareUploadFailsWhenTheEndIsNotAcknowledged()
		{
			using (Pty cPty = new Pty())
			using (Controller cController = new Controller(new SerialPort(cPty.Path)))
			{
				List<Controller.FirmwareUpdatingData> lstProgress = new List<Controller.FirmwareUpdatingData>();
				ManualResetEventSlim cEnded = new ManualResetEventSlim();
				UploadBlocks(cPty, cController, new string('A', 512), lstProgress, cEnded);
				// The wait is longer here because the controller must time out waiting for the '@'
				// that never comes.
				Assert.True(cEnded.Wait(10000));
				Assert.Equal("Fails to receive completion message", lstProgress.Last().m_strMessage);
				// After that failure the controller sends nothing but 0xFF, and in particular no
				// initialize-display command.
				Assert.Empty(cPty.Read(1000).SkipWhile(b => b == 0xFF));
			}
		}
	}
}
