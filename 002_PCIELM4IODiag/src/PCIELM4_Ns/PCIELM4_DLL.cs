using System;
using System.Runtime.InteropServices;

namespace PCIELM4_Ns
{
    public class PCIELM4_DLL
    {

        /// <summary>
        /// The Max Number of PCIe Cards in One PC 
        /// </summary>
        public const UInt32 MAX_BOARD_NUMBER = 32;
        /// <summary>
        /// The Max Number of Event for PCIELM4
        /// </summary>
        public const UInt32 MAX_EVENT_NUMBER = 20;
        public const UInt32 MAX_AO_CHANNEL = 32;

        //For PCIELM4_OpenDriver
        public const UInt32 MULTIPROCESSOR = 0x1;
        public const UInt32 ENABLEMEMIO = 0x2;
        //For PCIELM4_ConfigAO
        public const UInt32 ENABLEDMAAI = 0x10;

        /// <summary>
        /// 包含PCIELM4相关定义和函数申明
        /// </summary>
        public const UInt32 PCIELM4 = 14032441;
        /// <summary>
        /// The Max config Code num for each Channel: (-5V~5V,-10V~10V,-2.5V~2.5V,-1.25V~1.25V)
        /// </summary>
        public const UInt32 MAX_CFGCODE_NUMBER = 4;


        #region ================= Define AI and AO Range(ConfigAI & ConfigAO=================
        //Bipolar Voltage Range,收集采集卡不同的量程类型，返回的都是模拟量对应的数字，所以要收集量程信息和数字的对应关系，这里列出以常用的正负5V对应32768H
        // AI wCfgCode
        public const ushort PCIELM4_AI_BI_10V = 0;//(-10V ~ +10V)
        public const ushort PCIELM4_AI_BI_5V = 1;//(-5V ~ +5V)
        public const ushort PCIELM4_AI_BI_2V5 = 2;//(-2.5V ~ +2.5V)
        public const ushort PCIELM4_AI_BI_1V25 = 3;//(-1.25V ~ +1.25V)
        public const ushort PCIELM4_AI_BI_227MV = 0;//低速16位AI卡(-227mV ~ +227mV)

        //InputRange = 0 : The Sampling rate is 15KHz
        //InputRange = 1 : The Sampling rate is 7.5KHz
        //InputRange = 2 : The Sampling rate is 3.75KHz
        //InputRange = 3 : The Sampling rate is 1KHz
        //InputRange = 4 : The Sampling rate is 500Hz
        public const ushort PCIELM4_AIRATE_15000 = 15000;// for 16位比例卡
        public const ushort PCIELM4_AIRATE_7500 = 7500;  // for 16位比例卡
        public const ushort PCIELM4_AIRATE_3750 = 3750;  // for 16位比例卡
        public const ushort PCIELM4_AIRATE_1000 = 1000;  // for 16位比例卡
        public const ushort PCIELM4_AIRATE_500 = 500;    // for 16位比例卡
        public const ushort PCIELM4_AIRATE_30 = 30;      // for 16位低速卡
        public const ushort PCIELM4_AIRATE_15 = 15;      // for 16位低速卡

        // AO range
        public const ushort PCIELM4_AO_UNI_5V = 0;       // (0V ~ +5V)
        public const ushort PCIELM4_AO_UNI_10V = 1;      // (0V ~ +10V)
        public const ushort PCIELM4_AO_BI_5V = 2;        // (-5V ~ +5V)
        public const ushort PCIELM4_AO_BI_10V = 3;       // (-10V ~ +10V)
        public const ushort PCIELM4_AO_BI_227MV = 0;     // (-227MV ~ +227MV) 4732电压输出板
        #endregion

        #region ================= Error code ==============================================
        public const UInt16 PCIELM4_NoErr = 0;
        //Driver errors
        public const UInt16 PCIELM4_OpenDriverErr = 1;
        public const UInt16 PCIELM4_PnPDriverErr = 2;
        public const UInt16 PCIELM4_DriverNoOpen = 3;
        public const UInt16 PCIELM4_GetDriverVersionErr = 4;

        public const UInt16 PCIELM4_ExceedBoardNumber = 5;
        public const UInt16 PCIELM4_FindBoardErr = 6;
        public const UInt16 PCIELM4_BoardMappingErr = 7;
        public const UInt16 PCIELM4_DIOModesErr = 8;
        // User space errors
        public const UInt16 PCIELM4_InvalidAddress = 9;
        public const UInt16 PCIELM4_InvalidSize = 10;
        public const UInt16 PCIELM4_InvalidPortNumber = 11;
        public const UInt16 PCIELM4_UnSupportedModel = 12;
        public const UInt16 PCIELM4_UnSupportedFun = 13;
        public const UInt16 PCIELM4_InvalidChannelNumber = 14;
        public const UInt16 PCIELM4_InvalidValue = 15;
        public const UInt16 PCIELM4_InvalidMode = 16;
        public const UInt16 PCIELM4_GetAIStatusTimeOut = 17;
        public const UInt16 PCIELM4_TimeOutErr = 18;
        public const UInt16 PCIELM4_CfgCodeIndexErr = 19;//配置码索引错误

        public const UInt16 PCIELM4_ADCCTLTimeoutErr = 20;//A/D卡DA后移位命令超时错误
        public const UInt16 PCIELM4_FindPCIIndexErr = 21;//同类型的卡位置索引错误

        //Event
        public const UInt16 PCIELM4_InvalidSetting = 22;

        //Driver Internal memory
        public const UInt16 PCIELM4_AllocateMemErr = 23;

        //Event
        public const UInt16 PCIELM4_InstallEventErr = 24;
        public const UInt16 PCIELM4_InstallIrqErr = 25;
        public const UInt16 PCIELM4_RemoveIrqErr = 26;
        public const UInt16 PCIELM4_ClearIntCountErr = 27;
        public const UInt16 PCIELM4_GetSysBufferErr = 28;
        public const UInt16 PCIELM4_CreateEventErr = 29;
        public const UInt16 PCIELM4_UnSupportedResolution = 30;
        public const UInt16 PCIELM4_CreateThreadErr = 31;
        public const UInt16 PCIELM4_ThreadTimeOutErr = 32;
        public const UInt16 PCIELM4_FIFOOverFlowErr = 33;
        public const UInt16 PCIELM4_FIFOTimeOutErr = 34;
        public const UInt16 PCIELM4_GetIntInstStatus = 35;
        public const UInt16 PCIELM4_GetBufStatus = 36;
        public const UInt16 PCIELM4_SetBufCountErr = 37;
        public const UInt16 PCIELM4_SetBufInfoErr = 38;
        public const UInt16 PCIELM4_FindCardIDErr = 39;

        public const UInt16 PCIELM4_EventThreadErr = 40;
        public const UInt16 PCIELM4_AutoCreateEventErr = 41;
        public const UInt16 PCIELM4_RegThreadErr = 42;
        public const UInt16 PCIELM4_SearchEventErr = 43;
        public const UInt16 PCIELM4_FifoResetErr = 44;

        //Enhancement DLL adding others added error code.
        public const UInt16 PCIELM4_InvalidBlock = 45;
        public const UInt16 PCIELM4_InvalidAddr = 46;
        public const UInt16 PCIELM4_AcqireSpinLock = 47;
        public const UInt16 PCIELM4_ReleaseSpinLock = 48;
        public const UInt16 PCIELM4_SetControlErr = 49;
        public const UInt16 PCIELM4_InvalidChannels = 50;
        public const UInt16 PCIELM4_SearchCardErr = 51;
        public const UInt16 PCIELM4_SetMapAddressErr = 52;
        public const UInt16 PCIELM4_ReleaseMapAddressErr = 53;
        public const UInt16 PCIELM4_InvalidOffset = 54;
        public const UInt16 PCIELM4_ShareHandleErr = 55;
        public const UInt16 PCIELM4_InvalidDataCount = 56;
        public const UInt16 PCIELM4_WriteEEPErr = 57;
        public const UInt16 PCIELM4_CardIOErr = 58;
        public const UInt16 PCIELM4_IOErr = 59;
        public const UInt16 PCIELM4_SetScanChannelErr = 60;
        public const UInt16 PCIELM4_SetScanConfigErr = 61;
        public const UInt16 PCIELM4_GetMMIOMapStatus = 62;

        public enum ERROR_CODE : ushort
        {
            NoError = PCIELM4_NoErr
        }

        #endregion

        //==========================================================================
        /// <summary>
        /// Card general information and all supported feature.
        /// </summary>
        public struct PCIELM4_CARD_INFO
        {
            /// <summary>
            /// Size of this structure
            /// </summary>
            public UInt32 dwSize;
            /// <summary>
            /// Identifier for card model
            /// </summary>
            public UInt32 dwModelNo;
            /// <summary>
            /// Identifier for multiple cards
            /// </summary>
            public byte CardID;
            /// <summary>
            /// Indicates device Series No instead of physical board ID
            /// </summary>
            public byte wSingleEnded;
            /// <summary>
            /// For word alignment
            /// </summary>
            public UInt16 wReserved;

            /// <summary>
            /// Single Ended AI Channels.
            /// </summary>
            public UInt16 wAIChannels;
            /// <summary>
            /// No of AO channels.
            /// </summary>
            public UInt16 wAOChannels;
            /// <summary>
            /// No of DI ports.
            /// </summary>
            public UInt16 wDIPorts;
            /// <summary>
            /// No of DO ports.
            /// </summary>
            public UInt16 wDOPorts;
            /// <summary>
            /// No of DIO ports.
            /// </summary>
            public UInt16 wDIOPorts;
            /// <summary>
            /// Width of DIO ports (bits)
            /// </summary>
            public UInt16 wDIOPortWidth;
            /// <summary>
            /// No of general purpose counters/timers.
            /// </summary>
            public UInt16 wCounterChannels;
            /// <summary>
            /// Amount of on-board memory in kB
            /// </summary>
            public UInt16 wMemorySize;

            public UInt32 dwReserved10;
            public UInt32 dwReserved11;
            public UInt32 dwReserved12;
            public UInt32 dwReserved13;
            public UInt32 dwReserved14;
            public UInt32 dwReserved15;

        }//=================PCIELM4_CARD_INFO===============

        //==========================================================================
        /// <summary>
        /// Device structure for PCI bus
        /// </summary>
        public struct PCIELM4_DEVICE_INFO
        {
            /// <summary>
            /// Size of this structure
            /// </summary>
            public UInt32 dwSize;
            /// <summary>
            /// Vendor ID
            /// </summary>
            public UInt16 wVendorID;
            /// <summary>
            /// Device ID
            /// </summary>
            public UInt16 wDeviceID;
            /// <summary>
            /// Vendor ID and Device ID of sub system(Add-on Card)
            /// </summary>
            public UInt16 wSubVendorID;
            public UInt16 wSubDeviceID;

            /// <summary>
            /// Mapped physical address for PLX configuration registers
            /// </summary>
            public UInt32 dwBAR0;
            /// <summary>
            /// Mapped physical address for local configuration registers
            /// </summary>
            public UInt32 dwBAR1;
            /// <summary>
            /// Not used
            /// </summary>
            public UInt32 dwBAR2;
            /// <summary>
            /// On-board memory address
            /// </summary>
            public UInt32 dwBAR3;
            /// <summary>
            /// Not used
            /// </summary>
            public UInt32 dwBAR4;
            /// <summary>
            /// Not used
            /// </summary>
            public UInt32 dwBAR5;

            /// <summary>
            /// Bus number of location
            /// </summary>
            public byte BusNo;
            /// <summary>
            /// Device number of location
            /// </summary>
            public byte DevNo;
            /// <summary>
            /// OS assigned IRQ resources
            /// </summary>
            public byte IRQ;
            /// <summary>
            /// For word alignment, for windows OS driver, it's card index in the same card type.
            /// The card mmapped memory size.
            /// </summary>
            public byte Aux;

            /// <summary>
            /// The Mmaped virtual address of BAR0 resource.
            /// </summary>
            public UInt32 dwBarVirtualAddress0;
            /// <summary>
            /// The Mmaped virtual address of BAR1 resource.
            /// For user driver, it's only used to indicate whether BAR1 has been mmaped to virtual address already.
            /// </summary>
            public UInt32 dwBarVirtualAddress1;
            public UInt32 dwBarVirtualAddress2;
            public UInt32 dwBarVirtualAddress3;
            public UInt32 dwBarVirtualAddress4;
            public UInt32 dwBarVirtualAddress5;

        }//========PCIELM4_DEVICE_INFO===============

        /// <summary>
        /// Driver API for driver management
        /// </summary>
        /// <param name="wTotalBoards">Return the number of the PCIE cards installed on the system</param>
        /// <returns>If success, return PCIELM4_NoErr, else error code</returns>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_DriverInit(ref ushort wTotalBoards);
        /// <summary>
        /// Close the driver, release the system resource occupied by the driver
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_DriverClose();
        //==========================================================================
        //API For Information
        /// <summary>
        /// Get general function information of a PCIe card specified by wBoardNo
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_GetCardInfo(UInt16 wBoardNo, ref PCIELM4_DEVICE_INFO sDevInfo, ref PCIELM4_CARD_INFO sCardInfo, [MarshalAs(UnmanagedType.LPArray)] byte[] szModelName);

        //==========================================================================
        //API For DO
        /// <summary>
        /// Write DO Value, one bit manages one DO
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_WriteDO(UInt16 wBoardNo, UInt32 dwDOVal);

        //API For DI
        /// <summary>
        /// Read DI Value
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_ReadDI(UInt16 wBoardNo, ref UInt32 dwDIVal);

        //====================API For AO=======================================================
        /// <summary>
        /// For DA configuration after ctrl initialization complete, After ctrl chip init complete, config the DA 
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_ConfigAO(UInt16 wBoardNo, UInt16 wChannel, UInt16 wMode, UInt16 wCfgCode);

        /// <summary>
        /// Generate an analog DC output, when output is active, don't active this function
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_WriteAOVoltage(UInt16 wBoardNo, UInt16 wChannel, float fValue);

        /// <summary>
        /// Generate an analog DC output, when output is active, don't active this function
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_WriteAOVoltageH(UInt16 wBoardNo, UInt16 wChannel, UInt32 hValue);

        /// <summary>
        /// start all AO channels to generate arbitrary analog output
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_StartAOVoltageALL(UInt16 wBoardNo, float fSamplingRate, UInt32 dwDataCount, UInt32 dwCycleNum,
                                                            float[] fValueCH0,float[] fValueCH1);


        /// <summary>
        /// start all AO channels to generate arbitrary analog output, data here is hex output code
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_StartAOVoltageALLH(UInt16 wBoardNo, float fSamplingRate, UInt32 dwDataCount, UInt32 dwCycleNum,
                                                             UInt32[] dwValueCH0,UInt32[] dwValueCH1);

        [DllImport("PCIELM4.dll")]

        public static extern ushort PCIELM4_StopAOALL(UInt16 wBoardNo);

        /// <summary>
        /// Config the auto-zero function on/off channel by channel. If Enable, should enable this function before polling or DMA mode, will default execute a auto-zero at default sampling rate
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_ConfigAIAutoZero(UInt16 wBoardNo, UInt16 wChannel, UInt16 wEnableAutoZero);

        /// <summary>
        /// Save the AutoZero Value for polling mode, will copy to local memory
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_SaveAIAutoZeroVal(UInt16 wBoardNo, UInt16 wChannel, UInt32 lSamplingRate, UInt32 dwAutoZeroValue);

        /// <summary>
        /// Configure AD Card status, Should always execute after configure and initialize the ADC funciton of A/D card
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_ConfigAI(UInt16 wBoardNo, UInt16 wFIFOSizeKB, UInt32 BufferSizeKB, UInt16 wCardType, UInt16 wDelaySettlingTime, UInt32 dwMode);


        /// <summary>
        /// Read AI Voltage(Vol.) of a channel anytime by polling the AI status in polling mode.
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_PollingAI(UInt16 wBoardNo, UInt16 wChannel, UInt16 wConfig, UInt32 lSamplingRate, UInt32 dwDataCount, double[] fValue);//输出电压和电压的配置码


        /// <summary>
        /// Read AI Code of a channel anytime by polling the AI status in polling mode.
        /// </summary>
        [DllImport("PCIELM4.dll")]
        public static extern ushort PCIELM4_PollingAIH(UInt16 wBoardNo, UInt16 wChannel, UInt16 wConfig, UInt32 lSamplingRate, UInt32 dwDataCount, UInt32[] dwValue);

        /// <summary>
        ///  Changes the hex value to float value based on the type configured through ConfigAI function, must use ConfigAI function first, And usually should compare with thereadings obtained using polling methods
        /// </summary>
        [DllImport("PCIELM4.dll")]

        public static extern ushort PCIELM4_AIHex2Vol(UInt16 wBoardNo, UInt16 wChannel, UInt16 wConfig, UInt32 dwVal, ref double dVal);
        
    }
}
