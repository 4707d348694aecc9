using System;
using System.IO.Ports;

namespace RENRAVEL.CDPFirmwareController
{
	/// <summary>
	/// CDP 폼웨어에 Command 시킨 결과의 인수에 관한 클래스
	/// </summary>
	public class CDPFirmwareControllerEventArgs : EventArgs
	{
		public SerialPort WorkingSerialPort
		{
			get
			{
				return m_cSerialPort;
			}
		}
		public CDPCommandType WorkingCommandType
		{
			get
			{
				return m_enmCommandType;
			}
		}
		public ExtendedCDPCommandType WorkingExtendedCommandType
		{
			get
			{
				return m_enmExtendedCommandType;
			}
		}
		/// <summary>
		/// For FirmwareDownload this holds a boxed FirmwareUpdatingData. For VersionCheck it holds
		/// the 8-character reply string.
		/// </summary>
		public object ResultData
		{
			get
			{
				return m_objData;
			}
		}

		private SerialPort m_cSerialPort = null;
		
		private CDPCommandType m_enmCommandType = CDPCommandType.Empty;
		private ExtendedCDPCommandType m_enmExtendedCommandType = ExtendedCDPCommandType.Empty;
		
		private object m_objData = null;

		/// <summary>
		/// The command type not given here stays Empty. Listeners can tell normal results from
		/// extended ones by which type is not Empty.
		/// </summary>
		public CDPFirmwareControllerEventArgs(SerialPort _cSerialPort, CDPCommandType _enmCommandType, object _objData)
		{
			m_cSerialPort = _cSerialPort;
			m_enmCommandType = _enmCommandType;
			m_objData = _objData;
		}
		
		public CDPFirmwareControllerEventArgs(SerialPort _cSerialPort, ExtendedCDPCommandType _enmExtendedCommandType, object _objData)
		{
			m_cSerialPort = _cSerialPort;
			m_enmExtendedCommandType = _enmExtendedCommandType;
			m_objData = _objData;
		}
	}
	
	/// <summary>
	/// 컨트롤러 구현부
	/// </summary>
	public class Controller : IDisposable
	{
		/// <summary>
		/// [내부 구조체] 펌웨어 업데이트시 진행상황을 알려주기 위해서 브로드캐스팅하는 during 이벤트 핸들러내 사용되는 데이터 타입
		/// </summary>
		public struct FirmwareUpdatingData
		{
			/// <summary>
			/// 출력메시지
			/// </summary>
			public string m_strMessage;
			/// <summary>
			/// 전체 태스크 개수
			/// </summary>
			public int m_intTotalCnt;
			/// <summary>
			/// 현재 태스트 번호
			/// </summary>
			public int m_intCurrentCnt;
			/// <summary>
			/// Task가 진행중인지 여부
			/// </summary>
			public bool m_bIsRunning;

			/// <summary>
			/// 구조체 생성자
			/// </summary>
			/// <param name="_strMessage"></param>
			/// <param name="_intTotalCnt"></param>
			/// <param name="_intCurrentCnt"></param>
			/// <param name="_bIsRunning"></param>
			public FirmwareUpdatingData(string _strMessage, int _intTotalCnt, int _intCurrentCnt, bool _bIsRunning)
			{
				m_strMessage = _strMessage;
				m_intTotalCnt = _intTotalCnt;
				m_intCurrentCnt = _intCurrentCnt;
				m_bIsRunning = _bIsRunning;
			}
		}

		/// <summary>
		/// 노멀 명령어 핸들러 정의
		/// </summary>
		/// <param name="_objSender"></param>
		/// <param name="_cEventArgs"></param>
		public delegate void CompleteCommandHandler(object _objSender, CDPFirmwareControllerEventArgs _cEventArgs);

		/// <summary>
		/// 노멀 명령어 처리 완료를 브로드캐스트하는 이벤트 핸들러
		/// </summary>		
		public event CompleteCommandHandler CommandProcessingCompleted
		{
			add
			{
				// Adding and removing handlers lock on the controller instance. The handlers are
				// still invoked on the serial port's event thread.
				lock (this)
				{
					m_cCommandProcessingCompleted += value;
				}
			}
			remove
			{
				lock (this)
				{
					m_cCommandProcessingCompleted -= value;
				}
			}
		}		
		/// <summary>
		/// 확장 명령어 핸들러 정의
		/// </summary>
		/// <param name="_objSender"></param>
		/// <param name="_cEventArgs"></param>
		public delegate void CompleteExtendedCommandHandler(object _objSender, CDPFirmwareControllerEventArgs _cEventArgs);

		/// <summary>
		/// 확장 명령어 처리 완료를 브로드캐스트하는 이벤트 핸들러
		/// </summary>
		public event CompleteCommandHandler ExtendedCommandProcessingCompleted
		{
			add
			{
				lock (this)
				{
					m_cExtendedCommandProcessingCompleted += value;
				}
			}
			remove
			{
				lock (this)
				{
					m_cExtendedCommandProcessingCompleted -= value;
				}
			}
		}
		
		/// <summary>
		/// 명령어 처리 완료 핸들러
		/// </summary>
		private CompleteCommandHandler m_cCommandProcessingCompleted = null;
		/// <summary>
		/// 확장 명령어 처리 완료 핸들러
		/// </summary>
		private CompleteCommandHandler m_cExtendedCommandProcessingCompleted = null;

		/// <summary>
		/// 시리얼 포트 객체
		/// </summary>
		private SerialPort m_cSerialPort = null;

		/// <summary>
		/// 실행중인 확장 명령어 객체
		/// </summary>
		private ExtendedCDPCommandType m_enmCurrentExtendedCDPCommandType = ExtendedCDPCommandType.Empty;
		
		/// <summary>
		/// 펌웨어정보 스트링빌더객체(TextReader를 통해서 변환된 String값이 원소)
		/// </summary>
		private System.Text.StringBuilder m_sbData = null;

		/// <summary>
		/// The part of the 8-character version reply received so far
		/// </summary>
		private string m_strVersionData = string.Empty;

		private Controller()
		{
		}	
		/// <summary>
		/// 생성자
		/// </summary>
		/// <param name="_cSerialPort"></param>
		public Controller(SerialPort _cSerialPort) : this()
		{
			m_cSerialPort = _cSerialPort;
			// The handler is attached before Open, so no DataReceived event can be raised before
			// it is in place.
			m_cSerialPort.DataReceived += new SerialDataReceivedEventHandler(m_cSerialPort_DataReceived);

			m_cSerialPort.Open();
		}
		/// <summary>
		/// CDP에 직접 Command를 쏴줌.
		/// </summary>
		/// <param name="byteData">Seriaport에 쏴줄 바이트 배열</param>
		public void CommandFirmware(byte[] byteData)
		{
			m_cSerialPort.BaseStream.Write(byteData, 0, byteData.Length);
			m_cSerialPort.BaseStream.Flush();
		}
		/// <summary>
		/// CDP에 Command를 쏴줌.
		/// </summary>
		/// <param name="_enmExtendedCommandType"></param>
		public void ExtendedCommandFirmware(ExtendedCDPCommandType _enmExtendedCommandType)
		{
			// The command is recorded so that DataReceived knows to collect an 8-character version
			// reply.
			m_enmCurrentExtendedCDPCommandType = _enmExtendedCommandType;
			m_strVersionData = string.Empty;
			
			switch (_enmExtendedCommandType)
			{
				case ExtendedCDPCommandType.VersionCheck:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1B;
						CommandFirmware(byteData);

						// A 128 ms pause separates the escape byte from the command byte. Every
						// two-byte command here uses the same gap.
						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x56;
						CommandFirmware(byteData);
					}
					
					break;

				case ExtendedCDPCommandType.SetStartMessage:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1B;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x4D;
						CommandFirmware(byteData);
					}
					break;

				case ExtendedCDPCommandType.FirmwareDownload:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1B;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x46;
						CommandFirmware(byteData);
					}
					break;
			}
		}
		/// <summary>
		/// 시리얼포트로부터 데이터를 받았을 때 실행되는 이벤트 핸들러
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		void m_cSerialPort_DataReceived(object sender, SerialDataReceivedEventArgs e)
		{
			SerialPort cSerialPort = sender as SerialPort;
			
			string strReceiveData = string.Empty;
			// Only one character is read here. A '^' from the device starts the upload. Any other
			// first character counts only while a version check is pending.
			strReceiveData += (char)cSerialPort.ReadChar();

			if (strReceiveData == "^")
			{
				//펌웨어 업데이트 이벤트 처리

				if (m_cExtendedCommandProcessingCompleted != null)
					m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, ExtendedCDPCommandType.FirmwareDownload, new FirmwareUpdatingData("Try Updating", 0, 0, true)));

				// This runs inside the DataReceived handler, so the whole upload, with its
				// blocking reads, happens on the serial port's event thread and holds up further
				// DataReceived events until it returns. An error there ends the upload as failed
				// instead of ending the process.
				try
				{
					StartFirmwareUpdate();
				}
				catch (Exception ex)
				{
					if (m_cExtendedCommandProcessingCompleted != null)
						m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, ExtendedCDPCommandType.FirmwareDownload, new FirmwareUpdatingData(ex.Message, 0, 0, false)));
				}
			}
			else if (m_enmCurrentExtendedCDPCommandType == ExtendedCDPCommandType.VersionCheck)
			{
				// The version reply is 8 characters, counting the first one read above. It may come
				// over several events, so the part read so far is kept in m_strVersionData.
				m_strVersionData += strReceiveData;
				while (m_strVersionData.Length < 8 && cSerialPort.BytesToRead > 0)
					m_strVersionData += (char)cSerialPort.ReadChar();

				if (m_strVersionData.Length == 8)
				{
					if (m_cExtendedCommandProcessingCompleted != null)
						m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(cSerialPort, ExtendedCDPCommandType.VersionCheck, m_strVersionData));

					m_strVersionData = string.Empty;
				}
			}
		}
		/// <summary>
		/// 펌웨어 업데이트 시작...
		/// </summary>
		void StartFirmwareUpdate()
		{
			// Without firmware data the '^' request only raises the "Try Updating" event and sends
			// nothing back.
			if (m_sbData == null || m_sbData.Length == 0)
				return;

			byte[] byteData = new byte[1];
			byteData[0] = 0x24;

			// $ 문자 보내서 응답값 받는다.
			CommandFirmware(byteData);

			string strResponseData = string.Empty;
			// The device answers '$' with 7 bytes. Only the last two are checked, and they must be
			// "(?" or the upload stops with an exception.
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			strResponseData += (char)m_cSerialPort.BaseStream.ReadByte();
			
			if (strResponseData.Substring(5, 2) != "(?")
				throw new System.Exception("Response Error");
			
			int intLoopCnt = 0;
			const int intTotalByte = 256;
			// A short last block counts too. For example, 1000 characters gives 4, the last
			// holding 232.
			int intTotalCnt = (m_sbData.Length + intTotalByte - 1) / intTotalByte;

			// 펌웨어 데이터가 남아있는 동안 256 바이트 단위로 반복 (intLoopCnt 는 현재까지 전송 횟수)
			while (m_sbData.Length > 0)
			{
				string strData = string.Empty;

				// 남은 데이터가 256 바이트 이상이면
				if(m_sbData.Length >= intTotalByte)
				{
					// 데이터 = 스트링빌더객체.Substring(0,256)
					strData = m_sbData.ToString().Substring(0, intTotalByte);

					// 전체 파일에서 뽑은 256 바이트의 데이터를 제거.
					m_sbData.Remove(0, intTotalByte);
				}
				// 데이터가 모자라면->파일의 끝
				else
				{
					// 뽑을 만큼의 데이터가 없는분량을 '0'으로 채움.
					strData = MakeMessage(m_sbData.ToString(), intTotalByte, '0');

					// The last block is padded with '0' characters up to 256, so the device always
					// receives 128 data bytes per block.
					m_sbData.Remove(0, m_sbData.Length);
				}

				// 체크섬 응답(0x7E)을 받을 때까지 같은 데이터를 다시 전송
				for (;;)
				{
					// SUM=0
					ushort shortSum = 0;

					// 앞에 두바이트는 전송 번호
					byteData = new byte[1];
					// The block number goes out as two bytes, high byte first. For example, 300 is
					// sent as 0x01 then 0x2C.
					byteData[0] = (byte)((intLoopCnt >> 8) & 0xff);
					CommandFirmware(byteData);
				
					byteData = new byte[1];
					byteData[0] = (byte)((intLoopCnt) & 0xff);
					CommandFirmware(byteData);

					int intByteCnt = 0;

					// total check sum
					while (intByteCnt < (strData.Length / 2))
					{
						// Two hex characters become one byte. "A3" gives 0xA3, and 256 characters
						// give 128 bytes. A character that is not hex makes Convert throw a
						// FormatException.
						string strTempData = strData.Substring(intByteCnt * 2, 2);
						// 1바이트씩 잘라서..
						byte byteTempData = (byte)Convert.ToInt32(strTempData, 16);
						
						byteData = new byte[1];
						byteData[0] = byteTempData;
						CommandFirmware(byteData);

						// SUM 값에 저장..
						shortSum += byteTempData;

						intByteCnt++;
					}

					byteData = new byte[1];
					// Only the low byte of the sum is sent. The sum is at most 128 × 255 = 32640,
					// so the ushort cannot overflow. For example, a sum of 0x1234 is sent as 0x34.
					byteData[0] = (byte)shortSum; // total sum 하위 1byte
					CommandFirmware(byteData);

					// 응답값이 0x7E 이면 체크섬 일치
					if (m_cSerialPort.BaseStream.ReadByte() == 0x7E)// check sum
						break;
				}

				// The number moves on only once a block is acknowledged, so a resent block keeps its
				// number. Progress is reported after each acknowledged block: m_intCurrentCnt is the
				// count of blocks acknowledged.
				intLoopCnt++;

				if (m_cExtendedCommandProcessingCompleted != null)
					m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, ExtendedCDPCommandType.FirmwareDownload, new FirmwareUpdatingData("Processing...", intTotalCnt, intLoopCnt, true)));
			}

			int intTryCnt = 0;
			const int intRetryTotalCnt = 255; // 255

			// After the last block, 0xFF is sent once per loop until '@' (char 64) comes back.
			// Only empty polls count toward the limit, so this fails after 256 polls with nothing
			// received. Data without '@' is discarded and does not count.
			for(;;)
			{
				if(intTryCnt > intRetryTotalCnt)
				{
					if (m_cExtendedCommandProcessingCompleted != null)
						m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, ExtendedCDPCommandType.FirmwareDownload, new FirmwareUpdatingData("Fails to receive completion message", intTotalCnt, intLoopCnt, false)));

					return;
				}
				
				byteData = new byte[1];
				byteData[0] = 0xFF;
				CommandFirmware(byteData);
				System.Threading.Thread.Sleep(1);
				
				// '@' 응답 여부 확인
				if (m_cSerialPort.BytesToRead > 0)
				{
					if (m_cSerialPort.ReadExisting().IndexOf((char)64) > -1)
						break;
				}
				else
					intTryCnt++;
			}
			
			if (m_cExtendedCommandProcessingCompleted != null)
				m_cExtendedCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, ExtendedCDPCommandType.FirmwareDownload, new FirmwareUpdatingData("Complete...", intTotalCnt, intLoopCnt, false)));
			
			// The display is reinitialized only after a successful completion, not after the
			// failure above.
			CommandFirmware(CDPCommandType.InitializeDisplay);
		}
		
		/// <summary>
		/// 메시지 생성 매서드
		/// </summary>
		/// <param name="_strMessage"></param>
		/// <param name="_intMaxLength"></param>
		/// <returns></returns>
		private string MakeMessage(string _strMessage, int _intMaxLength)
		{
			// Longer text is cut to the maximum length. Shorter text is padded with spaces, so for
			// example "AB" with a length of 4 gives "AB  ".
			if (_strMessage.Length > _intMaxLength)
				return _strMessage.Substring(0, _intMaxLength);
			else
				return _strMessage.PadRight(_intMaxLength, ' ');
		}
		/// <summary>
		/// 메시지 생성 매서드
		/// </summary>
		/// <param name="_strMessage"></param>
		/// <param name="_intMaxLength"></param>
		/// <param name="_chr"></param>
		/// <returns></returns>
		private string MakeMessage(string _strMessage, int _intMaxLength, char _chr)
		{
			if (_strMessage.Length > _intMaxLength)
				return _strMessage.Substring(0, _intMaxLength);
			else
				return _strMessage.PadRight(_intMaxLength, _chr);
		}
		/// <summary>
		/// 펌웨어 업데이트 모두 처리
		/// </summary>
		public void FirmwareUpdate()
		{
			// These are the same bytes as FirmwareDownload, but without the 128 ms pause. The
			// current extended command is also left unchanged.
			byte[] byteData = new byte[1];
			byteData[0] = 0x1B;
			CommandFirmware(byteData);

			byteData = new byte[1];
			byteData[0] = 0x46;
			CommandFirmware(byteData);
		}
		/// <summary>
		/// 어플리케이션으로부터 펌웨어 정보를 받아들이는 매서드
		/// </summary>
		/// <param name="_sbData"></param>
		public void SetFirmwareData(System.Text.StringBuilder _sbData)
		{
			// The builder is kept by reference. The upload removes blocks from it as it goes, so
			// the caller's builder is empty afterwards.
			m_sbData = _sbData;
		}
		/// <summary>
		/// 장치에 Command를 쏴줌.
		/// </summary>
		/// <param name="_enmCommandType"></param>
		public void CommandFirmware(CDPCommandType _enmCommandType)
		{
			switch (_enmCommandType)
			{
				case CDPCommandType.MoveCursorLeft:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x08;

						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.MoveCursorRight:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x09;

						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.MoveCursorDown:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x0a;

						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.MoveCursorUp:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);
						
						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x0A;
						CommandFirmware(byteData);
					}
					break;

				case CDPCommandType.MoveCursorToHomePosition:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x0b;

						CommandFirmware(byteData);
					}
					break;

				case CDPCommandType.MoveCursorToBottomPosition:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x42;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.MoveCursorToLeftMostPosition:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x0D;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.MoveCursorToRightMostPosition:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x0D;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.ClearScreen:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x0c;

						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.ClearCursorLine:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x18;

						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.InitializeDisplay:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1B;
						CommandFirmware(byteData);
						
						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x40;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.SelectCursorDisplay:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 67;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x01;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.CancelCursorDisplay:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 67;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];

						// This byte is left at its default of 0, where SelectCursorDisplay sends
						// 1.
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.SpecifyOverwriteMode:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x01;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.SpecifyVerticalScrollMode:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x02;
						CommandFirmware(byteData);
					}
					break;
					
				case CDPCommandType.SpecifyHorizontalScrollMode:
					{
						byte[] byteData = new byte[1];
						byteData[0] = 0x1F;
						CommandFirmware(byteData);

						System.Threading.Thread.Sleep(128);

						byteData = new byte[1];
						byteData[0] = 0x03;
						CommandFirmware(byteData);
					}
					break;
			}

			// The command's bytes are out: report it to the caller.
			if (m_cCommandProcessingCompleted != null)
				m_cCommandProcessingCompleted(this, new CDPFirmwareControllerEventArgs(m_cSerialPort, _enmCommandType, null));
		}
		
		public void Dispose()
		{
			if (m_cSerialPort != null)
			{
				if (m_cSerialPort.IsOpen)
					m_cSerialPort.Close();
					
				// The port passed to the constructor is closed and disposed here, so the caller
				// cannot reuse it afterwards.
				m_cSerialPort.Dispose();
				m_cSerialPort = null;
			}
		}
	}
	
	/// <summary>
	/// 장비에 보낼 명령어 군
	/// </summary>
	public enum CDPCommandType
	{
		/// <summary>
		/// 아무런 Command도 연결되지 않은 상태
		/// </summary>
		Empty,
		/// <summary>
		/// 커서를 좌측으로 이동
		/// </summary>
		MoveCursorLeft,
		/// <summary>
		/// 커서를 우측으로 이동
		/// </summary>
		MoveCursorRight,
		/// <summary>
		/// 커서를 아랫쪽으로 이동
		/// </summary>
		MoveCursorDown,
		/// <summary>
		/// 커서를 위쪽으로 이동
		/// </summary>
		MoveCursorUp,
		/// <summary>
		/// 커서를 HOME으로 이동, 2행 모드에서 1행 1열, 1행 모드에서 좌상
		/// </summary>
		MoveCursorToHomePosition,
		/// <summary>
		/// 커서를 1행 1열에서 2행 1열로 이동, 1행 모드에서 무시됨
		/// </summary>
		MoveCursorToBottomPosition,
		/// <summary>
		/// 현재의 커서가 있는 행의 좌단으로 커서를 이동시킴
		/// </summary>
		MoveCursorToLeftMostPosition,
		/// <summary>
		/// 현재의 커서가 있는 행의 우단으로 커서를 이동시킴
		/// </summary>
		MoveCursorToRightMostPosition,
		/// <summary>
		/// 화면을 클리어하고 커서를 홈으로 리턴 시킴
		/// </summary>
		ClearScreen,
		/// <summary>
		/// 현재의 커서가 있는 행의 문자부터 우측을 모두 클리어 시킴
		/// </summary>
		ClearCursorLine,
		/// <summary>
		/// 커서 표시, 오버라이트 모드, 커서를 HOME으로 이동, 커서 리턴을 취소하고 표시된 문자를 모두 클리어 시킴
		/// </summary>
		InitializeDisplay,
		/// <summary>
		/// 지정된 위치에 커서를 이동, 커서는 [DC2]0x12의 다음행에 존재한다. [NUL]으로 행을 지정, [STX]으로 열을 지정, 
		/// 표시 행과 열의 지정이 없을 경우, [1STX]의 다음열은 1행 1열 한자 표시(DBCS고정)
		/// </summary>
		MoveCursorToSpecifiedPosition,
		/// <summary>
		/// 커서를 표시
		/// </summary>
		SelectCursorDisplay,
		/// <summary>
		/// 커서를 표시하지 않음
		/// </summary>
		CancelCursorDisplay,
		/// <summary>
		/// 표시 문자를 오버라이트 시킴
		/// </summary>
		SpecifyOverwriteMode,
		/// <summary>
		/// 스크롤하면서 표시(세로쓰기)
		/// </summary>
		SpecifyVerticalScrollMode,
		/// <summary>
		/// 스크롤하면서 표시(가로쓰기)
		/// </summary>
		SpecifyHorizontalScrollMode
	}
	/// <summary>
	/// 장비에 보낼 확장 명령어 군
	/// </summary>
	public enum ExtendedCDPCommandType
	{
		/// <summary>
		/// 아무런 명령어와 연결되지 않은 상태
		/// </summary>
		Empty,
		/// <summary>
		/// CDP의 버전 체크
		/// </summary>
		VersionCheck,
		/// <summary>
		/// 시작메시지 설정
		/// </summary>
		SetStartMessage,
		/// <summary>
		/// 노멀 모드 선택 후, 이 명령을 입력하면 CDP의 펌웨어 파일 전송 모드로 동작됨
		/// </summary>
		FirmwareDownload
	}
}
