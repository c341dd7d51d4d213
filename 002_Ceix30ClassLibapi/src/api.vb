Imports System.Runtime.InteropServices
''' <summary>
''' Every member here is either a constant or a Declare, and both are shared. Callers use api.name
''' directly without creating an instance.
''' </summary>
Public Class api
#Region "AR Data Structures"
    ''' <summary>
    ''' This entry is seven 32-bit Integer fields, laid out in declared order, and
    ''' ar_define_msg_block receives that layout by reference. Reordering, adding or retyping a
    ''' field changes the entry seen by the driver.
    ''' </summary>
    Public Structure AR_SCHEDULED_MSG_ENTRY_TYPE
        Dim messageIndex As Integer
        Dim board      As Integer
        Dim channel    As Integer
        Dim rate       As Integer
        Dim start      As Integer
        Dim txCount    As Integer
        Dim data       As Integer
    End Structure

    ' Time Tag Data Structure
    Public Structure AR_TIMETAG_TYPE
        ''' <summary>
        ''' Long is 64 bits in VB.NET, so each field here is 8 bytes wide. A Structure is laid out
        ''' in declared order, and this one goes by reference to ar_getnext_xt, ar_getword_xt and
        ''' ar_convert_time_to_string. Changing the order or the type of any field changes what
        ''' those calls read and write.
        ''' </summary>
        Dim timeTagFormat As Long
        Dim timeTag As Long
        Dim referenceTimeTag As Long
    End Structure

#End Region

#Region "CEI API Constants"
    ' Test Types
    Public Const ARS_FAILURE As Integer = (-1)
    ''' <summary>
    ''' Compare results with these names rather than testing for zero or nonzero. 0 means no data
    ''' and 1 means normal, while failure is -1.
    ''' </summary>
    Public Const ARS_NODATA As Integer = 0
    Public Const ARS_NORMAL As Integer = 1
    ''' <summary>
    ''' Status values 2 and 3 have no name in this list.
    ''' </summary>
    Public Const ARS_GOTDATA As Integer = 4
    Public Const ARS_BAD_MESSAGE As Integer = 5

    ' Error codes for btdrt_dll.
    Public Const BTD_ERR_NOWINRT As Integer = 50
    Public Const BTD_ERR_BADREGISTER As Integer = 51
    Public Const BTD_ERR_BADOPEN As Integer = 52
    Public Const BTD_ERR_NOSUPPORT As Integer = 53

    ''' <summary>
    ''' The ARS_ error codes run without a gap from 1002 up to ARS_BOARD_MUTEX at 1051, across this
    ''' list and the one below. They lie well apart from the BTD_ERR_ codes 50 to 53.
    ''' </summary>
    Public Const ARS_INVHARCMD As Integer = 1002
    Public Const ARS_INVHARVAL As Integer = 1003
    Public Const ARS_XMITOVRFLO As Integer = 1004
    Public Const ARS_INVBOARD As Integer = 1005
    Public Const ARS_NOSYNC As Integer = 1006
    Public Const ARS_BADLOAD As Integer = 1007
    Public Const ARS_BRDNOTLOAD As Integer = 1008
    Public Const ARS_SYNCTIMEOUT As Integer = 1009
    Public Const ARS_SYNCOVERRUN As Integer = 1010
    Public Const ARS_BADINIT As Integer = 1011
    Public Const ARS_MEMADERR As Integer = 1012
    Public Const ARS_MEMWRERR As Integer = 1013
    Public Const ARS_INVSTRING As Integer = 1014
    Public Const ARS_INVEQID As Integer = 1015
    Public Const ARS_CHECKSUM As Integer = 1016
    Public Const ARS_NORESPONSE As Integer = 1017
    Public Const ARS_UNSUPTYPE As Integer = 1018
    Public Const ARS_INVARG As Integer = 1019
    Public Const ARS_INVLABEL As Integer = 1020
    Public Const ARS_DRIVERFAIL As Integer = 1021
    Public Const ARS_WINRTFAIL As Integer = 1022
    Public Const ARS_CHAN_TIMEOUT As Integer = 1023
    Public Const ARS_NO_HW_SUPRT As Integer = 1024
    Public Const ARS_BAD_DAC_VAL As Integer = 1025
    Public Const ARS_BAD_FPGA As Integer = 1026
    Public Const ARS_BAD_STATIC As Integer = 1027
    ''' <summary>
    ''' ARS_LAST_ERROR is 1028, yet more codes follow up to 1051. It cannot serve as the upper bound
    ''' when testing whether a value is an error code.
    ''' </summary>
    Public Const ARS_LAST_ERROR As Integer = 1028
    Public Const ARS_HW_CONSISTENCY As Integer = 1029
    Public Const ARS_HW_DETECT As Integer = 1030
    Public Const ARS_WRAP_DATA_FAIL As Integer = 1031
    Public Const ARS_WRAP_RATE_FAIL As Integer = 1032
    Public Const ARS_SHORT_DATA_FRAME As Integer = 1033
    Public Const ARS_LONG_DATA_FRAME As Integer = 1034
    Public Const ARS_WRAP_FLUSH_FAIL As Integer = 1035
    Public Const ARS_WRAP_DROP_FAIL As Integer = 1036
    Public Const ARS_ERR_SH_MEM_OBJ As Integer = 1037
    Public Const ARS_ERR_SH_MEM_MAP As Integer = 1038
    Public Const ARS_CONFIG_MUTEX As Integer = 1039
    Public Const ARS_NOT_SUPPORTED As Integer = 1040
    Public Const ARS_NO_OS_SUPPORT As Integer = 1041
    Public Const ARS_NOT_EXCLUSIVE As Integer = 1042
    Public Const ARS_NO_INT_SUPPORT As Integer = 1043
    Public Const ARS_NO_INT_ENABLED As Integer = 1044

    ' Additional AR errors

    Public Const ARS_ISR_ALREADY_INST As Integer = 1045
    Public Const ARS_THREAD_WAITING As Integer = 1046
    Public Const ARS_WAIT_FAILED As Integer = 1047
    Public Const ARS_SIGNAL_FAILED As Integer = 1048
    Public Const ARS_CHANNEL_TYPE As Integer = 1049
    Public Const ARS_INT_ISR As Integer = 1050
    Public Const ARS_BOARD_MUTEX As Integer = 1051

    '************** ar_init_board (bus specific init functions) #defines *****************/
    '** CEI supported types **/
    Public Const CEI830 As Integer = 19
    ''' <summary>
    ''' The time tag notes further down list boards by number. There 19, 21, 22 and 26 are CEI830,
    ''' CEI430, AMCA30 and CEI530.
    ''' </summary>
    Public Const CEI430 As Integer = 21
    Public Const AMCA30 As Integer = 22
    Public Const CEI530 As Integer = 26
    Public Const R830RX As Integer = 27
    Public Const RARCPCI As Integer = 28
    Public Const RAREC As Integer = 29
    Public Const RARPCIE As Integer = 31

    '** To be supported **/
    Public Const CEI520 As Integer = 6
    ''' <summary>
    ''' In the INTERNAL_USEC_64BIT note, 6, 10, 11, 16 and 20 are CEI520, CEI620, CEI820, CEI715 and
    ''' PMC708.
    ''' </summary>
    Public Const CEI620 As Integer = 10
    Public Const CEI820 As Integer = 11
    Public Const CEI715 As Integer = 16
    Public Const PMC708 As Integer = 20

    '************************ ar_bypass_wrap_test() #defines ************************/
    Public Const INTERNAL_WRAP As Integer = 1

    '************************ 717 BAUD #defines ************************/
    ' Maximum Baud for the CEI520/620 is 100 for now.
    Public Const BAUD_100_TIMETAG_DEV As Integer = 18
    Public Const BAUD_125_TIMETAG_DEV As Integer = 144
    Public Const BAUD_11_TIMETAG_DEV As Integer = 150
    Public Const BAUD_CSDB_125_TIMETAG_DEV As Integer = 44
    Public Const BAUD_CSDB_50_TIMETAG_DEV As Integer = 11

    '************************ Discrete/Digital I/O constants ************************/
    Public Const MAX_OUTPUT_DISCRETES As Integer = 4
    Public Const MAX_DIGITAL_OUTPUT As Integer = 12
    Public Const MAX_DIGITAL_INPUT As Integer = 4


#Region "CSDB #defines"

    '  Only used for 7xx channel transmits.  CSDB applies to Tx only.
    Public Const ARU_XMIT_CSDB As Integer = (0)
    Public Const ARU_XMIT_573_HBP As Integer = (1)
    Public Const ARU_XMIT_573_BPRZ As Integer = (2)

    ''' <summary>
    ''' And-ing a CSDB word with &amp;HFF keeps its low eight data bits. The parity bits and the bit
    ''' count field lie above bit 7.
    ''' </summary>
    Public Const CSDB_DATA_BITS As Long = (&HFF)
    Public Const CSDB_PARITY_BIT As Long = (&H8000)
    ''' <summary>
    ''' Even parity is the odd parity value &amp;H8000 plus bit 14 (&amp;H4000). Odd parity equals
    ''' CSDB_PARITY_BIT, so testing only bit 15 is true for both odd and even.
    ''' </summary>
    Public Const CSDB_EVEN_PARITY As Long = (&HC000)
    Public Const CSDB_ODD_PARITY As Long = (&H8000)
    Public Const CSDB_ELEVEN_BITS As Long = (&HA0000)
    ''' <summary>
    ''' The bit count field of a CSDB transmit word starts at bit 16. Shift a count left by this
    ''' amount before Or-ing it into the word.
    ''' </summary>
    Public Const CEIDEV_CSDB_XMIT_NUMBER_OF_BITS_SHIFT As Integer = 16
#End Region

    ' ar_hw_initialize
    Public Const ARU_LABEL_ONLY As Integer = (0)
    Public Const ARU_LABEL_WITH_SDI As Integer = (1)

    '**** ar_set_config(), ar_get_config() #defines ***/
    Public Const ARU_CONCURRENCY_MODE As Integer = (1)
    ''' <summary>
    ''' Item numbers 1 and 2 are also used by ARU_RX_BITRATE and ARU_TX_BITRATE, and by
    ''' ARU_XMIT_RATE and ARU_RECV_RATE. The number alone does not show which name a caller meant.
    ''' </summary>
    Public Const ARU_INSTALL_INT_HANDLER As Integer = (2)

    ' Concurrency Mode Options
    Public Const AR_CONC_NONE As Integer = (0)
    Public Const AR_CONC_MULTIPROC As Integer = (1)
    Public Const AR_CONC_MULTITHRD As Integer = (2)

    ' No longer called the slew rate.
    Public Const ARU_SPEED_HIGH As Integer = (0)
    Public Const ARU_SPEED_LOW As Integer = (1)
    Public Const ARU_PARITY_ODD As Integer = (0)
    ''' <summary>
    ''' ARU_PARITY_ODD, ARU_PARITY_EVEN and ARU_PARITY_NONE are 0 to 2, the same numbers as AR_ODD,
    ''' AR_EVEN and AR_RAW below.
    ''' </summary>
    Public Const ARU_PARITY_EVEN As Integer = (1)
    Public Const ARU_PARITY_NONE As Integer = (2)

    ' Defined constants for
    ' both the transmit and receive baud rates.
    Public Const ARU_RX_BITRATE As Integer = (1)
    Public Const ARU_TX_BITRATE As Integer = (2)
    Public Const ARU_RX_PARITY As Integer = (3)
    Public Const ARU_TX_PARITY As Integer = (4)
    Public Const ARU_RECV_MODE As Integer = (5)
    Public Const ARU_TX_BIT_ERROR As Integer = (7)
    Public Const ARU_TX_GAP_ERROR As Integer = (8)
    Public Const ARU_RX_DISABLE As Integer = (9)
    Public Const ARU_TX_DISABLE As Integer = (10)
    Public Const ARU_CHANNEL_ENABLE As Integer = (11)

    ' DISCRETE/DIGITAL I/O
    Public Const ARU_DISCRETE_OUT As Integer = (12)
    Public Const ARU_DIGITAL_OUT As Integer = (13)
    Public Const ARU_DISCRETE_IN As Integer = (14)
    Public Const ARU_DIGITAL_IN As Integer = (15)

    ' Following #defines can be used to enable or disable the hardware FIFO.
    Public Const ARU_RX_FIFO_ENABLE As Integer = (16)
    Public Const ARU_TX_FIFO_ENABLE As Integer = (17)

    Public Const ARU_RX_MERGED_MODE As Integer = (18)
    Public Const ARU_DISCRETE_TTAG_RST As Integer = (19)
    Public Const ARU_FW_VERSION As Integer = (20)
    Public Const ARU_CONFIGURATION As Integer = (21)

    ' Get the value on the discrete pins.
    Public Const ARU_DIFFERENTIAL_IN As Integer = (22)
    ' Set the direction of the differential bus channel.
    Public Const ARU_DIFFERENTIAL_OUT As Integer = (23)
    Public Const ARU_RX_RESET As Integer = (24)
    Public Const ARU_TX_RESET As Integer = (25)

    ' IRIG Generator related #defines
    Public Const ARU_IRIG_OUTPUT_ENABLE As Integer = (26)

    ' IRIG Input timing relative to the timertag of a indexed receive message.
    Public Const ARU_IRIG_INPUT_TIME As Integer = (27)

    ' last entry >= 27

    '********** ar_set_config(), ar_get_config() internal/debug #defines ************/
    ' These #defines are to be used only by a few select CEITech personnel.
    ' They have a very limited use before support and are subject to change
    ' without notice.
    Public Const ARU_RX_FIFO_COUNT As Integer = (28)
    Public Const ARU_HW_INTERRUPT_ENABLE As Integer = (29)
    Public Const ARU_HW_ENHANCE_CHECK As Integer = (30)
    Public Const ARU_HW_ENHANCE_UPDATE As Integer = (31)

    ' Next two defines are only meaningful for API 3.2 and later
    Public Const ARU_RX_MSG_COUNT As Integer = (35)
    Public Const ARU_TX_MSG_COUNT As Integer = (36)
    Public Const ARU_INSERT_INT_Q_ENTRY As Integer = (37)
    Public Const ARU_ACCESS_SNAPSHOT_BUFFER As Integer = (38)
    Public Const ARU_DEVICE_DISABLE As Integer = (39)

    ' Parity settings.  Do not change to support OPT keywords.
    Public Const AR_ODD As Integer = (0)
    Public Const AR_EVEN As Integer = (1)
    Public Const AR_RAW As Integer = (2)

    ' Wrap control settings
    Public Const AR_WRAP_ON As Integer = (0)
    ''' <summary>
    ''' Wrap on is 0 and wrap off is 1, so a zero value means wrap on. Neither value matches AR_ON
    ''' (7) or AR_OFF (8).
    ''' </summary>
    Public Const AR_WRAP_OFF As Integer = (1)

    ' Internal modes settings.
    Public Const AR_ON As Integer = (7)
    ''' <summary>
    ''' AR_ON and AR_OFF are 7 and 8, not 1 and 0. True, False, 1 or 0 are not the same values where
    ''' these are expected.
    ''' </summary>
    Public Const AR_OFF As Integer = (8)

    '********** ar_set_config(), ar_get_config() Maintained for backward compatibility /
    ' It would be better to use the #defines listed next.
    Public Const ARU_XMIT_RATE As Integer = (1)
    ''' <summary>
    ''' These items share the numbers 1 to 5 with the ARU_RX_BITRATE group above. The driver
    ''' receives only the number, so ARU_XMIT_RATE and ARU_RX_BITRATE are the same item to it.
    ''' </summary>
    Public Const ARU_RECV_RATE As Integer = (2)
    Public Const ARU_PARITY As Integer = (3)
    Public Const ARU_INTERNAL_WRAP As Integer = (4)  ' see ar_set_bus_wrap_test
    Public Const ARU_EXTERNAL_WRAP As Integer = (5)

    '--------------------  Begin API 2.0 responses  ------------------------
    ' These #defines, related to ar_set_device_config/ar_get_device_config, are still
    ' used when indexing is enabled, but are no longer the most convenient way to
    ' set channel characteristics.  A new set of #defines are provided below (they're
    ' similar but not identical to the ones already present).
    '----------------------------------------------------------------------/

    ' Alternative #defines for ar_get_config/ar_set_config for 7xx boards.

    '******************** Alternative #define numbering method ********************/
    '
    '   Convert from R4xx Rx channel number to number defines of
    '   ARU_RX_CHxx_BIT_RATE.
    '
    '       01 = (00 - ((00/10)*10)) + 10*(int) ((00/10)) + 500 = 500
    '       02 = (01 - ((01/10)*10)) + 10*(int) ((01/10)) + 500 = 501
    '       03 = (02 - ((02/10)*10)) + 10*(int) ((02/10)) + 500 = 502
    '       04 = (03 - ((03/10)*10)) + 10*(int) ((03/10)) + 500 = 503
    '       05 = (04 - ((04/10)*10)) + 10*(int) ((04/10)) + 500 = 504
    '       06 = (05 - ((05/10)*10)) + 10*(int) ((05/10)) + 500 = 505
    '       07 = (06 - ((06/10)*10)) + 10*(int) ((06/10)) + 500 = 506
    '       08 = (07 - ((07/10)*10)) + 10*(int) ((07/10)) + 500 = 507
    '       09 = (08 - ((08/10)*10)) + 10*(int) ((08/10)) + 500 = 508
    '       10 = (09 - ((09/10)*10)) + 10*(int) ((09/10)) + 500 = 500+10 = 510
    '       11 = (10 - ((10/10)*10)) + 10*(int) ((10/10)) + 500 = 501+10 = 511
    '       12 = (11 - ((11/10)*10)) + 10*(int) ((11/10)) + 500 = 502+10 = 512
    '       13 = (12 - ((12/10)*10)) + 10*(int) ((12/10)) + 500 = 503+10 = 513
    '       14 = (13 - ((13/10)*10)) + 10*(int) ((13/10)) + 500 = 504+10 = 514
    '       15 = (14 - ((14/10)*10)) + 10*(int) ((14/10)) + 500 = 505+10 = 515
    '       16 = (15 - ((15/10)*10)) + 10*(int) ((15/10)) + 500 = 506+10 = 516
    '       17 = (16 - ((16/10)*10)) + 10*(int) ((16/10)) + 500 = 507+10 = 517
    '       18 = (17 - ((17/10)*10)) + 10*(int) ((17/10)) + 500 = 508+10 = 518
    '       19 = (18 - ((18/10)*10)) + 10*(int) ((18/10)) + 500 = 509+10 = 519
    '       20 = (19 - ((19/10)*10)) + 10*(int) ((19/10)) + 500 = 500+20 = 520
    '       21 = (20 - ((20/10)*10)) + 10*(int) ((20/10)) + 500 = 501+20 = 521
    '       22 = (21 - ((21/10)*10)) + 10*(int) ((21/10)) + 500 = 502+20 = 522
    '       23 = (22 - ((22/10)*10)) + 10*(int) ((22/10)) + 500 = 503+20 = 523
    '       24 = (23 - ((23/10)*10)) + 10*(int) ((23/10)) + 500 = 504+20 = 524
    '       25 = (24 - ((24/10)*10)) + 10*(int) ((24/10)) + 500 = 505+20 = 525
    '       26 = (25 - ((25/10)*10)) + 10*(int) ((25/10)) + 500 = 506+20 = 526
    '       27 = (26 - ((26/10)*10)) + 10*(int) ((26/10)) + 500 = 507+20 = 527
    '       28 = (27 - ((27/10)*10)) + 10*(int) ((27/10)) + 500 = 508+20 = 528
    '       29 = (28 - ((28/10)*10)) + 10*(int) ((28/10)) + 500 = 509+20 = 529
    '       30 = (29 - ((29/10)*10)) + 10*(int) ((29/10)) + 500 = 500+30 = 530
    '       31 = (30 - ((30/10)*10)) + 10*(int) ((30/10)) + 500 = 501+30 = 531
    '       32 = (31 - ((31/10)*10)) + 10*(int) ((31/10)) + 500 = 502+30 = 532
    '
    '                   Rx channel data rates
    '
    ' * All AlphaData 7xx boards use the same set of numbers for
    ' * the following addressing methods.  The simple_api has 
    ' * predefined these for you to use.
    Public Const ARU_RX_CH01_BIT_RATE As Integer = (500)
    ''' <summary>
    ''' Each Rx rate item is 500 plus the zero-based channel index, with no gaps. CH10 is 500 + 9 =
    ''' 509, and CH32 is 531.
    ''' </summary>
    Public Const ARU_RX_CH02_BIT_RATE As Integer = (501)
    Public Const ARU_RX_CH03_BIT_RATE As Integer = (502)
    Public Const ARU_RX_CH04_BIT_RATE As Integer = (503)
    Public Const ARU_RX_CH05_BIT_RATE As Integer = (504)
    Public Const ARU_RX_CH06_BIT_RATE As Integer = (505)
    Public Const ARU_RX_CH07_BIT_RATE As Integer = (506)
    Public Const ARU_RX_CH08_BIT_RATE As Integer = (507)
    Public Const ARU_RX_CH09_BIT_RATE As Integer = (508)
    Public Const ARU_RX_CH10_BIT_RATE As Integer = (509)
    Public Const ARU_RX_CH11_BIT_RATE As Integer = (510)
    Public Const ARU_RX_CH12_BIT_RATE As Integer = (511)
    Public Const ARU_RX_CH13_BIT_RATE As Integer = (512)
    Public Const ARU_RX_CH14_BIT_RATE As Integer = (513)
    Public Const ARU_RX_CH15_BIT_RATE As Integer = (514)
    Public Const ARU_RX_CH16_BIT_RATE As Integer = (515)
    Public Const ARU_RX_CH17_BIT_RATE As Integer = (516)
    Public Const ARU_RX_CH18_BIT_RATE As Integer = (517)
    Public Const ARU_RX_CH19_BIT_RATE As Integer = (518)
    Public Const ARU_RX_CH20_BIT_RATE As Integer = (519)
    Public Const ARU_RX_CH21_BIT_RATE As Integer = (520)
    Public Const ARU_RX_CH22_BIT_RATE As Integer = (521)
    Public Const ARU_RX_CH23_BIT_RATE As Integer = (522)
    Public Const ARU_RX_CH24_BIT_RATE As Integer = (523)
    Public Const ARU_RX_CH25_BIT_RATE As Integer = (524)
    Public Const ARU_RX_CH26_BIT_RATE As Integer = (525)
    Public Const ARU_RX_CH27_BIT_RATE As Integer = (526)
    Public Const ARU_RX_CH28_BIT_RATE As Integer = (527)
    Public Const ARU_RX_CH29_BIT_RATE As Integer = (528)
    Public Const ARU_RX_CH30_BIT_RATE As Integer = (529)
    Public Const ARU_RX_CH31_BIT_RATE As Integer = (530)
    Public Const ARU_RX_CH32_BIT_RATE As Integer = (531)

    ' Tx channel data rates
    ' Convert from R4xx Tx channel number to number defines of
    ' ARU_TX_CHxx_BIT_RATE.
    '
    '       01 = (00 - ((00/10)*10)) + 10*(int) ((00/10)) + 700 = 700
    '       02 = (01 - ((01/10)*10)) + 10*(int) ((01/10)) + 700 = 701
    '       03 = (02 - ((02/10)*10)) + 10*(int) ((02/10)) + 700 = 702
    '       04 = (03 - ((03/10)*10)) + 10*(int) ((03/10)) + 700 = 703
    '       05 = (04 - ((04/10)*10)) + 10*(int) ((04/10)) + 700 = 704
    '       06 = (05 - ((05/10)*10)) + 10*(int) ((05/10)) + 700 = 705
    '       07 = (06 - ((06/10)*10)) + 10*(int) ((06/10)) + 700 = 706
    '       08 = (07 - ((07/10)*10)) + 10*(int) ((07/10)) + 700 = 707
    '       09 = (08 - ((08/10)*10)) + 10*(int) ((08/10)) + 700 = 708
    '       10 = (09 - ((09/10)*10)) + 10*(int) ((09/10)) + 700 = 700+10 = 710
    '       11 = (10 - ((10/10)*10)) + 10*(int) ((10/10)) + 700 = 701+10 = 711
    '       12 = (11 - ((11/10)*10)) + 10*(int) ((11/10)) + 700 = 702+10 = 712
    '       13 = (12 - ((12/10)*10)) + 10*(int) ((12/10)) + 700 = 703+10 = 713
    '       14 = (13 - ((13/10)*10)) + 10*(int) ((13/10)) + 700 = 704+10 = 714
    '       15 = (14 - ((14/10)*10)) + 10*(int) ((14/10)) + 700 = 705+10 = 715
    '       16 = (15 - ((15/10)*10)) + 10*(int) ((15/10)) + 700 = 706+10 = 716
    '       17 = (16 - ((16/10)*10)) + 10*(int) ((16/10)) + 700 = 707+10 = 717
    '       18 = (17 - ((17/10)*10)) + 10*(int) ((17/10)) + 700 = 708+10 = 718
    '       19 = (18 - ((18/10)*10)) + 10*(int) ((18/10)) + 700 = 709+10 = 719
    '       20 = (19 - ((19/10)*10)) + 10*(int) ((19/10)) + 700 = 700+20 = 720
    '
    Public Const ARU_TX_CH01_BIT_RATE As Integer = (700)
    ''' <summary>
    ''' Each Tx rate item is 700 plus the zero-based channel index, so CH20 is 700 + 19 = 719. The
    ''' per-channel families begin 200 apart: 500, 700, 900, 1100, 1300, 1500 and 1700.
    ''' </summary>
    Public Const ARU_TX_CH02_BIT_RATE As Integer = (701)
    Public Const ARU_TX_CH03_BIT_RATE As Integer = (702)
    Public Const ARU_TX_CH04_BIT_RATE As Integer = (703)
    Public Const ARU_TX_CH05_BIT_RATE As Integer = (704)
    Public Const ARU_TX_CH06_BIT_RATE As Integer = (705)
    Public Const ARU_TX_CH07_BIT_RATE As Integer = (706)
    Public Const ARU_TX_CH08_BIT_RATE As Integer = (707)
    Public Const ARU_TX_CH09_BIT_RATE As Integer = (708)
    Public Const ARU_TX_CH10_BIT_RATE As Integer = (709)
    Public Const ARU_TX_CH11_BIT_RATE As Integer = (710)
    Public Const ARU_TX_CH12_BIT_RATE As Integer = (711)
    Public Const ARU_TX_CH13_BIT_RATE As Integer = (712)
    Public Const ARU_TX_CH14_BIT_RATE As Integer = (713)
    Public Const ARU_TX_CH15_BIT_RATE As Integer = (714)
    Public Const ARU_TX_CH16_BIT_RATE As Integer = (715)
    Public Const ARU_TX_CH17_BIT_RATE As Integer = (716)
    Public Const ARU_TX_CH18_BIT_RATE As Integer = (717)
    Public Const ARU_TX_CH19_BIT_RATE As Integer = (718)
    Public Const ARU_TX_CH20_BIT_RATE As Integer = (719)

    ' Parity on R400 series = (receive) CH01 - CH32
    Public Const ARU_RX_CH01_PARITY As Integer = (900)
    ''' <summary>
    ''' Each Rx parity item is 900 plus the zero-based channel index, so CH32 is 931.
    ''' </summary>
    Public Const ARU_RX_CH02_PARITY As Integer = (901)
    Public Const ARU_RX_CH03_PARITY As Integer = (902)
    Public Const ARU_RX_CH04_PARITY As Integer = (903)
    Public Const ARU_RX_CH05_PARITY As Integer = (904)
    Public Const ARU_RX_CH06_PARITY As Integer = (905)
    Public Const ARU_RX_CH07_PARITY As Integer = (906)
    Public Const ARU_RX_CH08_PARITY As Integer = (907)
    Public Const ARU_RX_CH09_PARITY As Integer = (908)
    Public Const ARU_RX_CH10_PARITY As Integer = (909)
    Public Const ARU_RX_CH11_PARITY As Integer = (910)
    Public Const ARU_RX_CH12_PARITY As Integer = (911)
    Public Const ARU_RX_CH13_PARITY As Integer = (912)
    Public Const ARU_RX_CH14_PARITY As Integer = (913)
    Public Const ARU_RX_CH15_PARITY As Integer = (914)
    Public Const ARU_RX_CH16_PARITY As Integer = (915)
    Public Const ARU_RX_CH17_PARITY As Integer = (916)
    Public Const ARU_RX_CH18_PARITY As Integer = (917)
    Public Const ARU_RX_CH19_PARITY As Integer = (918)
    Public Const ARU_RX_CH20_PARITY As Integer = (919)
    Public Const ARU_RX_CH21_PARITY As Integer = (920)
    Public Const ARU_RX_CH22_PARITY As Integer = (921)
    Public Const ARU_RX_CH23_PARITY As Integer = (922)
    Public Const ARU_RX_CH24_PARITY As Integer = (923)
    Public Const ARU_RX_CH25_PARITY As Integer = (924)
    Public Const ARU_RX_CH26_PARITY As Integer = (925)
    Public Const ARU_RX_CH27_PARITY As Integer = (926)
    Public Const ARU_RX_CH28_PARITY As Integer = (927)
    Public Const ARU_RX_CH29_PARITY As Integer = (928)
    Public Const ARU_RX_CH30_PARITY As Integer = (929)
    Public Const ARU_RX_CH31_PARITY As Integer = (930)
    Public Const ARU_RX_CH32_PARITY As Integer = (931)

    ' Parity on R400 series = (transmit) CH01 - CH20
    Public Const ARU_TX_CH01_PARITY As Integer = (1100)
    ''' <summary>
    ''' Each Tx parity item is 1100 plus the zero-based channel index, so CH20 is 1119.
    ''' </summary>
    Public Const ARU_TX_CH02_PARITY As Integer = (1101)
    Public Const ARU_TX_CH03_PARITY As Integer = (1102)
    Public Const ARU_TX_CH04_PARITY As Integer = (1103)
    Public Const ARU_TX_CH05_PARITY As Integer = (1104)
    Public Const ARU_TX_CH06_PARITY As Integer = (1105)
    Public Const ARU_TX_CH07_PARITY As Integer = (1106)
    Public Const ARU_TX_CH08_PARITY As Integer = (1107)
    Public Const ARU_TX_CH09_PARITY As Integer = (1108)
    Public Const ARU_TX_CH10_PARITY As Integer = (1109)

    Public Const ARU_TX_CH11_PARITY As Integer = (1110)
    Public Const ARU_TX_CH12_PARITY As Integer = (1111)
    Public Const ARU_TX_CH13_PARITY As Integer = (1112)

    Public Const ARU_TX_CH14_PARITY As Integer = (1113)
    Public Const ARU_TX_CH15_PARITY As Integer = (1114)
    Public Const ARU_TX_CH16_PARITY As Integer = (1115)
    Public Const ARU_TX_CH17_PARITY As Integer = (1116)
    Public Const ARU_TX_CH18_PARITY As Integer = (1117)
    Public Const ARU_TX_CH19_PARITY As Integer = (1118)
    Public Const ARU_TX_CH20_PARITY As Integer = (1119)

    ''' Rx channel SDI filter field.
    Public Const ARU_RX_CH01_SDI_FILTER As Integer = (1300)
    ''' <summary>
    ''' SDI filter items cover only Rx channels 1 to 20 (1300 to 1319), although the Rx rate and
    ''' parity families cover 32 channels.
    ''' </summary>
    Public Const ARU_RX_CH02_SDI_FILTER As Integer = (1301)
    Public Const ARU_RX_CH03_SDI_FILTER As Integer = (1302)
    Public Const ARU_RX_CH04_SDI_FILTER As Integer = (1303)
    Public Const ARU_RX_CH05_SDI_FILTER As Integer = (1304)
    Public Const ARU_RX_CH06_SDI_FILTER As Integer = (1305)
    Public Const ARU_RX_CH07_SDI_FILTER As Integer = (1306)
    Public Const ARU_RX_CH08_SDI_FILTER As Integer = (1307)
    Public Const ARU_RX_CH09_SDI_FILTER As Integer = (1308)
    Public Const ARU_RX_CH10_SDI_FILTER As Integer = (1309)
    Public Const ARU_RX_CH11_SDI_FILTER As Integer = (1310)
    Public Const ARU_RX_CH12_SDI_FILTER As Integer = (1311)
    Public Const ARU_RX_CH13_SDI_FILTER As Integer = (1312)
    Public Const ARU_RX_CH14_SDI_FILTER As Integer = (1313)
    Public Const ARU_RX_CH15_SDI_FILTER As Integer = (1314)
    Public Const ARU_RX_CH16_SDI_FILTER As Integer = (1315)
    Public Const ARU_RX_CH17_SDI_FILTER As Integer = (1316)
    Public Const ARU_RX_CH18_SDI_FILTER As Integer = (1317)
    Public Const ARU_RX_CH19_SDI_FILTER As Integer = (1318)
    Public Const ARU_RX_CH20_SDI_FILTER As Integer = (1319)

    ' Rx channel  SDI value.
    Public Const ARU_RX_CH01_SDI_VALUE As Integer = (1500)
    ''' <summary>
    ''' The SDI value item for a channel is its SDI filter item plus 200. For example, CH05 pairs
    ''' filter 1304 with value 1504.
    ''' </summary>
    Public Const ARU_RX_CH02_SDI_VALUE As Integer = (1501)
    Public Const ARU_RX_CH03_SDI_VALUE As Integer = (1502)
    Public Const ARU_RX_CH04_SDI_VALUE As Integer = (1503)
    Public Const ARU_RX_CH05_SDI_VALUE As Integer = (1504)
    Public Const ARU_RX_CH06_SDI_VALUE As Integer = (1505)
    Public Const ARU_RX_CH07_SDI_VALUE As Integer = (1506)
    Public Const ARU_RX_CH08_SDI_VALUE As Integer = (1507)
    Public Const ARU_RX_CH09_SDI_VALUE As Integer = (1508)
    Public Const ARU_RX_CH10_SDI_VALUE As Integer = (1509)
    Public Const ARU_RX_CH11_SDI_VALUE As Integer = (1510)
    Public Const ARU_RX_CH12_SDI_VALUE As Integer = (1511)
    Public Const ARU_RX_CH13_SDI_VALUE As Integer = (1512)
    Public Const ARU_RX_CH14_SDI_VALUE As Integer = (1513)
    Public Const ARU_RX_CH15_SDI_VALUE As Integer = (1514)
    Public Const ARU_RX_CH16_SDI_VALUE As Integer = (1515)
    Public Const ARU_RX_CH17_SDI_VALUE As Integer = (1516)
    Public Const ARU_RX_CH18_SDI_VALUE As Integer = (1517)
    Public Const ARU_RX_CH19_SDI_VALUE As Integer = (1518)
    Public Const ARU_RX_CH20_SDI_VALUE As Integer = (1519)

    ' Threshold voltage for ch01 - ch04 on R400 series.
    Public Const ARU_RX1_4_THRESH_VALUE As Integer = (160)
    ''' <summary>
    ''' The threshold items 160 to 165 sit inside the same item number space as the other
    ''' ar_set_config codes.
    ''' </summary>
    Public Const ARU_RX5_8_THRESH_VALUE As Integer = (161)
    Public Const ARU_RX9_10_THRESH_VALUE As Integer = (162)
    Public Const ARU_RX11_12_THRESH_VALUE As Integer = (163)
    Public Const ARU_INPUT_THRESH_VALUE As Integer = (164)
    Public Const ARU_TRANSMIT_VOLT_VALUE As Integer = (165)

    ' Alternative #defines start numbering at 170 (due to the above numbering).
    ' Get parametric capability as a bit wise flag.
    ' Information is of the form
    '   AR_LOW, AR_HIGH ,AR_MERGED,  AR_FAST,  AR_MERGED_FAST
    '        32     16       8            4             2
    Public Const ARU_PARAMETERIC_SUPPORT As Integer = (170)

    ' Gets the number of discrete values from the register
    Public Const ARU_DISCRETE_VALUES As Integer = (175)

    ' For getting and setting Tx error injection states see R4xx User Manual
    Public Const ARU_TX_CH01_HB_INJ As Integer = (3300)
    ''' <summary>
    ''' The injection families for Tx channel n are 3299 + n for high bit, 3499 + n for low bit and
    ''' 3699 + n for gap. For channel 3 these are 3302, 3502 and 3702.
    ''' </summary>
    Public Const ARU_TX_CH02_HB_INJ As Integer = (3301)
    Public Const ARU_TX_CH03_HB_INJ As Integer = (3302)
    Public Const ARU_TX_CH04_HB_INJ As Integer = (3303)
    Public Const ARU_TX_CH05_HB_INJ As Integer = (3304)
    Public Const ARU_TX_CH06_HB_INJ As Integer = (3305)
    Public Const ARU_TX_CH07_HB_INJ As Integer = (3306)
    Public Const ARU_TX_CH08_HB_INJ As Integer = (3307)
    Public Const ARU_TX_CH09_HB_INJ As Integer = (3308)
    Public Const ARU_TX_CH10_HB_INJ As Integer = (3309)

    Public Const ARU_TX_CH11_HB_INJ As Integer = (3310)
    Public Const ARU_TX_CH12_HB_INJ As Integer = (3311)
    Public Const ARU_TX_CH13_HB_INJ As Integer = (3312)
    Public Const ARU_TX_CH14_HB_INJ As Integer = (3313)
    Public Const ARU_TX_CH15_HB_INJ As Integer = (3314)
    Public Const ARU_TX_CH16_HB_INJ As Integer = (3315)
    Public Const ARU_TX_CH17_HB_INJ As Integer = (3316)
    Public Const ARU_TX_CH18_HB_INJ As Integer = (3317)
    Public Const ARU_TX_CH19_HB_INJ As Integer = (3318)
    Public Const ARU_TX_CH20_HB_INJ As Integer = (3319)

    Public Const ARU_TX_CH01_LB_INJ As Integer = (3500)
    Public Const ARU_TX_CH02_LB_INJ As Integer = (3501)
    Public Const ARU_TX_CH03_LB_INJ As Integer = (3502)
    Public Const ARU_TX_CH04_LB_INJ As Integer = (3503)
    Public Const ARU_TX_CH05_LB_INJ As Integer = (3504)
    Public Const ARU_TX_CH06_LB_INJ As Integer = (3505)
    Public Const ARU_TX_CH07_LB_INJ As Integer = (3506)
    Public Const ARU_TX_CH08_LB_INJ As Integer = (3507)
    Public Const ARU_TX_CH09_LB_INJ As Integer = (3508)
    Public Const ARU_TX_CH10_LB_INJ As Integer = (3509)

    Public Const ARU_TX_CH11_LB_INJ As Integer = (3510)
    Public Const ARU_TX_CH12_LB_INJ As Integer = (3511)
    Public Const ARU_TX_CH13_LB_INJ As Integer = (3512)
    Public Const ARU_TX_CH14_LB_INJ As Integer = (3513)
    Public Const ARU_TX_CH15_LB_INJ As Integer = (3514)
    Public Const ARU_TX_CH16_LB_INJ As Integer = (3515)
    Public Const ARU_TX_CH17_LB_INJ As Integer = (3516)
    Public Const ARU_TX_CH18_LB_INJ As Integer = (3517)
    Public Const ARU_TX_CH19_LB_INJ As Integer = (3518)
    Public Const ARU_TX_CH20_LB_INJ As Integer = (3519)

    Public Const ARU_TX_CH01_GAP_INJ As Integer = (3700)
    Public Const ARU_TX_CH02_GAP_INJ As Integer = (3701)
    Public Const ARU_TX_CH03_GAP_INJ As Integer = (3702)
    Public Const ARU_TX_CH04_GAP_INJ As Integer = (3703)
    Public Const ARU_TX_CH05_GAP_INJ As Integer = (3704)
    Public Const ARU_TX_CH06_GAP_INJ As Integer = (3705)
    Public Const ARU_TX_CH07_GAP_INJ As Integer = (3706)
    Public Const ARU_TX_CH08_GAP_INJ As Integer = (3707)
    Public Const ARU_TX_CH09_GAP_INJ As Integer = (3708)
    Public Const ARU_TX_CH10_GAP_INJ As Integer = (3709)

    Public Const ARU_TX_CH11_GAP_INJ As Integer = (3710)
    Public Const ARU_TX_CH12_GAP_INJ As Integer = (3711)
    Public Const ARU_TX_CH13_GAP_INJ As Integer = (3712)
    Public Const ARU_TX_CH14_GAP_INJ As Integer = (3713)
    Public Const ARU_TX_CH15_GAP_INJ As Integer = (3714)
    Public Const ARU_TX_CH16_GAP_INJ As Integer = (3715)
    Public Const ARU_TX_CH17_GAP_INJ As Integer = (3716)
    Public Const ARU_TX_CH18_GAP_INJ As Integer = (3717)
    Public Const ARU_TX_CH19_GAP_INJ As Integer = (3718)
    Public Const ARU_TX_CH20_GAP_INJ As Integer = (3719)

    Public Const ARU_TX_CH01_SHUT_OFF As Integer = (1700)
    ''' <summary>
    ''' Shut-off items cover only Tx channels 1 to 16 (1700 to 1715), fewer than the 20 channels of
    ''' the other Tx families.
    ''' </summary>
    Public Const ARU_TX_CH02_SHUT_OFF As Integer = (1701)
    Public Const ARU_TX_CH03_SHUT_OFF As Integer = (1702)
    Public Const ARU_TX_CH04_SHUT_OFF As Integer = (1703)
    Public Const ARU_TX_CH05_SHUT_OFF As Integer = (1704)
    Public Const ARU_TX_CH06_SHUT_OFF As Integer = (1705)
    Public Const ARU_TX_CH07_SHUT_OFF As Integer = (1706)
    Public Const ARU_TX_CH08_SHUT_OFF As Integer = (1707)
    Public Const ARU_TX_CH09_SHUT_OFF As Integer = (1708)
    Public Const ARU_TX_CH10_SHUT_OFF As Integer = (1709)

    Public Const ARU_TX_CH11_SHUT_OFF As Integer = (1710)
    Public Const ARU_TX_CH12_SHUT_OFF As Integer = (1711)
    Public Const ARU_TX_CH13_SHUT_OFF As Integer = (1712)
    Public Const ARU_TX_CH14_SHUT_OFF As Integer = (1713)
    Public Const ARU_TX_CH15_SHUT_OFF As Integer = (1714)
    Public Const ARU_TX_CH16_SHUT_OFF As Integer = (1715)

    ' Skip initial wrap test on 3.2 API.
    Public Const ARU_BYPASS_INIT_WRAP_TEST As Integer = (320)
    Public Const ARU_MULTITHREAD_PROTECT As Integer = (321)
    ' This value can be set to AR_RAW to set a channel in raw measure
    ' mode or to AR_ON or AR_OFF for normal measure mode.  Normal
    ' measure mode is the default behavior of CEIDEV API, in which
    ' nondiscrete pins are monitored.  GET_CONFIG returns the direction
    ' of discrete pins.
    Public Const ARU_DISCRETE_RAW As Integer = (322)
    Public Const ARU_FAST_SLEW_RATE As Integer = (323)

    ' Individual discrete definitions
    Public Const ARU_DISCRETE_IN1 As Integer = (260)
    ''' <summary>
    ''' These items are consecutive from 260: four discrete inputs, four digital inputs and four
    ''' discrete outputs. Twelve digital outputs follow, ending at 283, which matches
    ''' MAX_DIGITAL_OUTPUT and MAX_OUTPUT_DISCRETES.
    ''' </summary>
    Public Const ARU_DISCRETE_IN2 As Integer = (261)
    Public Const ARU_DISCRETE_IN3 As Integer = (262)
    Public Const ARU_DISCRETE_IN4 As Integer = (263)
    Public Const ARU_DIGITAL_IN1 As Integer = (264)
    Public Const ARU_DIGITAL_IN2 As Integer = (265)
    Public Const ARU_DIGITAL_IN3 As Integer = (266)
    Public Const ARU_DIGITAL_IN4 As Integer = (267)
    Public Const ARU_DISCRETE_OUT1 As Integer = (268)
    Public Const ARU_DISCRETE_OUT2 As Integer = (269)
    Public Const ARU_DISCRETE_OUT3 As Integer = (270)
    Public Const ARU_DISCRETE_OUT4 As Integer = (271)
    Public Const ARU_DIGITAL_OUT1 As Integer = (272)
    Public Const ARU_DIGITAL_OUT2 As Integer = (273)
    Public Const ARU_DIGITAL_OUT3 As Integer = (274)
    Public Const ARU_DIGITAL_OUT4 As Integer = (275)
    Public Const ARU_DIGITAL_OUT5 As Integer = (276)
    Public Const ARU_DIGITAL_OUT6 As Integer = (277)
    Public Const ARU_DIGITAL_OUT7 As Integer = (278)
    Public Const ARU_DIGITAL_OUT8 As Integer = (279)
    Public Const ARU_DIGITAL_OUT9 As Integer = (280)
    Public Const ARU_DIGITAL_OUT10 As Integer = (281)
    Public Const ARU_DIGITAL_OUT11 As Integer = (282)
    Public Const ARU_DIGITAL_OUT12 As Integer = (283)

    ' Get data from an Rx channel, return data and leave in the Rx channel
    ' Put data on an Tx channel, leave data in the Tx channel
    ' GET/PUT data for multiple Rx/Tx channels given a label and SDI value
    ' The labels are entered as a string of 3 hexadecimal digits.
    ' ie: "0FE"
    Public Const ARU_GET_DATA As Integer = (284)
    Public Const ARU_PUT_DATA As Integer = (285)
    Public Const ARU_FILTER_LABEL As Integer = (286)

    ' Absolute vs. Indexed timetags.
    ' Set a board=(not channel) in absolute mode:  
    '    ar_set_config(board, ARU_RX_TIMETAG_MODE, AR_ON)
    ' Set a board=(not channel) in indexed mode: 
    '    ar_set_config(board, ARU_RX_TIMETAG_MODE, AR_OFF)
    ' The default is indexed mode.
    Public Const ARU_RX_TIMETAG_MODE As Integer = (440)

    '  For advanced users only, the following explains how the IRIG timing
    '  signal is used with timetags.
    '  Determine the timing IRIG signal
    '  AR_QUERY = (ON/OFF) ar_get_config(brd, ARU_IRIG_AVAILABLE),   board specific
    '  AR_ON = (ON/OFF) ar_set_config(board, ARU_IRIG_WRAP_ENABLE) redirects IRIG from 
    '                     the IRIG output to the input on the first internal 717
    '                     6x0 transceivers only.  No general purpose external IRIG     
    '                     input.
    '  AR_QUERY = (ON/OFF) ar_get_config(device, ARU_IRIG_WRAP_ENABLE),  device specific
    Public Const ARU_IRIG_WRAP_ENABLE As Integer = (441)
    ' These defines set and control how IRIG is used in conjuction with timetags for the 
    ' first 717 devices (such as the CEI-x30/720) for both IRIG generating boards and 
    ' IRIG genlocking boards.
    ' On a board using with multiple 717 devices the first 717 devices are all grouped together
    ' You may need to power down the board and reboot before 717 devices are ready to set and
    ' get the following configuration options.
    '   Set the input voltage threshold for the IRIG.  The expected normal bi-polar 
    '   input of 12-16 volts is reduced into a in one of two ranges (low or high) and
    '   unipolar.
    '   AR_SET = (value) ar_set_config(board, ARU_IRIG_INPUT_THRESHOLD, value)
    '   AR_DEFAULT = 5,   range for ARU_IRIG_INPUT_THRESHOLD is 1 - 10.  Thresh (1 - 2.9)
    '        and (3.1-10) 1 being the most sensitive and 10 being the least.
    '   getConfig is the previous value that was set and is not the same as the 
    '   immediate analog hardware read. 
    Public Const ARU_IRIG_INPUT_THRESHOLD As Integer = (442)
    '   On option of sending h/w values directly to the PLL.  Only for advanced users.
    '   AR_SET = (value) ar_set_config(board, ARU_IRIG_ADJUST_THRESHOLD, value)
    '   AR_DEFAULT = 0, The value range is 1-4.  Setting the threshold any higher than
    '               4 is automatically set to 4 (highest).
    '   getConfig is the current PLL setting.
    Public Const ARU_IRIG_ADJUST_THRESHOLD As Integer = (443)
    '  This establishes a quick adjustment mode, bypassing the current CEI-x30 PLL code.
    '  AR_SET = (ON/OFF) ar_set_config(board, ARU_IRIG_QUICK_ADJUSTMENT, AR_ON)
    '
    '   When on this mode sets into the local IRIG generator to 10 seconds (10 s and 
    '   0 ms) at the very second count and then adjusts the speed of the local IRIG clock
    '   to be in sync with the external input with 10 to 12 ms per second for high drift  
    '   and 5 to 6 ms per second for lower drift.  By adjusting the window to 15ms the
    '   should be in sync within 3ms. once this seconds marker was established.
    '   AR_DEFAULT = AR_OFF.
    Public Const ARU_IRIG_QUICK_ADJUSTMENT As Integer = (444)
    ' Query whether an IRIG timing signal is available (board specific).
    Public Const ARU_IRIG_AVAILABLE As Integer = (445)
    ' Complimentary to ar_set_irig_bias(board,fine_bias). Sets the clock index bias to
    ' the given value.  Only a new tick setting is acceptable.  The default set by ar_set_irig_bias
    ' is either 17 or 18 (ticks).
    Public Const ARU_IRIG_SET_BIAS As Integer = (446)
    ' Establishes whether the IRIG has been calibrated where setting this to ON
    ' is the same as calling ar_irig_calibrate and returning the equivalent fine_bias from
    ' where you had an ACCEPTABLE wave.
    Public Const ARU_IRIG_CALIBRATED As Integer = (447)

    '************************ CONTINUED Alternative #define numbering method for transmit channels ********************/
    '   s36  = ((1000/100)%10) + 10*(int)((1000%100)/10) + 36 = 36
    '   s100 = ((1000/100)%10) + 10*(int)((1000%100)/10) + 100 = 100
    '
    ' Query the total number of 429 channels.
    Public Const ARU_CHAN_COUNT_429 As Integer = (448)

    ' Query the total number of 573 channels.
    Public Const ARU_CHAN_COUNT_573 As Integer = (449)

    ' Query the total number of Discrete channels.
    Public Const ARU_CHAN_COUNT_DISC As Integer = (450)

    ' Query the total number of Differential channels.
    Public Const ARU_CHAN_COUNT_DIFF As Integer = (451)

    ' Query the serial number of the board.
    Public Const ARU_SERIAL_NUMBER As Integer = (452)

    ' Query the temperature of the FPGA, in Centigrade
    Public Const ARU_HW_FPGA_TEMPERATURE As Integer = (453)

    ' Query the 1.0V power supply
    Public Const ARU_HW_1PT0V_PWR_SUPPLY As Integer = (454)

    ' Query the 2.5V power supply
    Public Const ARU_HW_2PT5V_PWR_SUPPLY As Integer = (455)

#Region "CEI-x30 threshold configuration defines/structures"
#End Region


#Region "CEI-x30 573 frame size and speed defines"

    ''' <summary>
    ''' Index k pairs a speed of 384 × 2^k with a size of 32 × 2^k. For example, k = 3 gives 3072
    ''' and 256, as the name shows.
    ''' </summary>
    Public Const ARU_573_RATE_SIZE_384_32 As Integer = (0)
    Public Const ARU_573_RATE_SIZE_768_64 As Integer = (1)
    Public Const ARU_573_RATE_SIZE_1536_128 As Integer = (2)
    Public Const ARU_573_RATE_SIZE_3072_256 As Integer = (3)
    Public Const ARU_573_RATE_SIZE_6144_512 As Integer = (4)
    Public Const ARU_573_RATE_SIZE_12288_1024 As Integer = (5)
    Public Const ARU_573_RATE_SIZE_24576_2048 As Integer = (6)
    Public Const ARU_573_RATE_SIZE_49152_4096 As Integer = (7)

    ''' <summary>
    ''' The speed constants equal the numbers in their names, not the 0 to 7 indices of
    ''' ARU_573_RATE_SIZE_. Do not mix the two kinds of value.
    ''' </summary>
    Public Const ARU_573_SPEED_384 As Integer = (384)
    Public Const ARU_573_SPEED_768 As Integer = (768)
    Public Const ARU_573_SPEED_1536 As Integer = (1536)
    Public Const ARU_573_SPEED_3072 As Integer = (3072)
    Public Const ARU_573_SPEED_6144 As Integer = (6144)
    Public Const ARU_573_SPEED_12288 As Integer = (12288)
    Public Const ARU_573_SPEED_24576 As Integer = (24576)

    ' Default bus speed
    Public Const DEFAULT_BUS_SPEED As Integer = ARU_573_SPEED_384
    ''' <summary>
    ''' DEFAULT_BUS_SPEED takes its value from ARU_573_SPEED_384, and DEFAULT_FRAME_SIZE takes its
    ''' value from this constant. Changing either source constant also changes the default.
    ''' </summary>
    Public Const ARU_573_SUB_FRAME_64 As Integer = (64)
    Public Const ARU_573_SUB_FRAME_128 As Integer = (128)
    Public Const ARU_573_SUB_FRAME_256 As Integer = (256)
    Public Const ARU_573_SUB_FRAME_512 As Integer = (512)
    Public Const ARU_573_SUB_FRAME_1024 As Integer = (1024)
    Public Const ARU_573_SUB_FRAME_2048 As Integer = (2048)
    Public Const ARU_573_SUB_FRAME_4096 As Integer = (4096)
    Public Const ARU_573_SUB_FRAME_8192 As Integer = (8192)

    ' Default frame size
    Public Const DEFAULT_FRAME_SIZE As Integer = (ARU_573_SUB_FRAME_64)

#End Region

#Region "CEI-x30 573 Subframe configuration defines"
#End Region

#Region "CEI-x30 573 Rx/Tx slew and threshold configuration defines"

    Public Const ARU_573_TX_SLEW_10PT0 As Integer = (0)
    Public Const ARU_573_TX_SLEW_1PT5 As Integer = (1)

#End Region

#Region "CEI-x30 573 Rx/Tx specific #defines"

    Public Const ARU_573_RX_ENABLE As Integer = (300)
    Public Const ARU_573_RX_AUTO_DETECT As Integer = (301)
    Public Const ARU_573_RX_BPRZ_SELECT As Integer = (302)

    Public Const ARU_573_RX_SUBFRAME_SIZE As Integer = (304)
    Public Const ARU_573_TX_SLEW_RATE As Integer = (305)

    ' Note ar_hw_sync handles the following sync words.
    Public Const ARU_573_SYNC_WORD1 As Integer = (307)
    Public Const ARU_573_SYNC_WORD2 As Integer = (308)
    Public Const ARU_573_SYNC_WORD3 As Integer = (309)
    Public Const ARU_573_SYNC_WORD4 As Integer = (310)
    Public Const ARU_573_SYNC_WORD12 As Integer = (311)
    Public Const ARU_573_SYNC_WORD34 As Integer = (312)

    Public Const ARU_573_TX_BPRZ_SELECT As Integer = (313)
    Public Const ARU_573_TX_HBP_SELECT As Integer = (314)


#End Region

    ' Wrap test location and channel direction
    Public Const INTERNAL As Integer = (0)
    ''' <summary>
    ''' INTERNAL and EXTERNAL, like TRANSMIT_CHANNEL and RECEIVE_CHANNEL, are 0 and 1. An argument
    ''' swapped between the two pairs cannot be caught by its value.
    ''' </summary>
    Public Const EXTERNAL As Integer = (1)
    Public Const TRANSMIT_CHANNEL As Integer = (0)
    Public Const RECEIVE_CHANNEL As Integer = (1)

    '************************ ar_queue_int_entry() and ar_interrupt_queue_read()
    Public Const EXIT_KEY As Integer = (&H1B)


    ''' <summary>
    ''' The literal &amp;H80000000 typed as Integer is -2147483648, so PARITY_BIT is negative. A
    ''' data word with bit 31 set is therefore less than zero, and a test such as word &lt; 0
    ''' matches exactly the words that carry this bit.
    ''' </summary>
    Public Const PARITY_BIT As Integer = &H80000000
    ''' <summary>
    ''' And-ing a word with DATA_BITS clears bit 31 and nothing else. For example, &amp;H80000123
    ''' And DATA_BITS gives &amp;H123.
    ''' </summary>
    Public Const DATA_BITS As Integer = &H7FFFFFFF

#Region "API MODES"

    ' Buffered I/O mode is usefull for storing all incomming messages and retrieving
    ' them in chronological order.  Any transmit channels are buffered (first in first out)
    ' while the receive channels can only be accessed through the receive channel handle.
    ' Thus any merging must be handled applicaiton side by examining channel handles.  The
    ' internal RAM buffer allocated is cyclical and of 1024 entries.
    ' If buffer usage is not handled and the wrap-around occurs then the older entries are
    ' overwritten with new data.  To avoid buffer wrap-around, use ar_get_rx_count() to find
    ' out how many entries are available then perform a ar_getblock(...) not to exceed the
    ' value given from the count function.
    Public Const ARU_BUFFERED As Integer = (0)
    ' Dedicated I/O mode is usefull when users only want to keep the latest sample from a
    ' particular data source.  This is the mode used with ar_get_latest.
    ' When getDataINC is invoked, either through ar_get_latest_t or with the varities of
    ' getBlock all calls are treated as a BLIND CLEAR.
    Public Const ARU_DEDICATED As Integer = (1)
    ' Merged mode is available on the R400 and allows the user to receive high speed data
    ' messages on a specific channel while still retaining the low speed and parametric data.
    ' On start up all channels are set to buffered mode.  Instead of using ar_config_channel
    ' to set the mode of a specific channel merged mode is done through ar_set_device_config.
    ' When using merged mode the SDI filter must be set to 0 since labels must have there SDI
    ' set to 3 when transmitted on the ARINC 429 bus.  
    Public Const ARU_MERGED As Integer = (2)

#End Region

    'Label filter defines
    Public Const ARU_ALL_LABELS As Integer = (511)
    ''' <summary>
    ''' ARU_ALL_LABELS is 511, which is above 255, the largest label ARINC_LABEL_MASK can yield. It
    ''' can therefore never be mistaken for a single label.
    ''' </summary>
    Public Const ARU_FILTER_OFF As Integer = (0)
    Public Const ARU_FILTER_ON As Integer = (1)

    'Number of elements in the filter array
    Public Const LABEL_FILTER_ARRAY_SIZE As Integer = 8

#Region "Address mask and shift values"

    ' Label and SDI bits ar_put_message and ar_get_message
    Public Const ARINC_LABEL_MASK As Long = &HFFL   ' For MIL and other formats
    ''' <summary>
    ''' For the word &amp;H2A5, (word And ARINC_SDI_MASK) &gt;&gt; ARINC_SDI_SHIFT gives the SDI 2,
    ''' and word And ARINC_LABEL_MASK gives the label &amp;HA5. The masks are Long, so an Integer
    ''' word is widened before the And.
    ''' </summary>
    Public Const ARINC_SDI_MASK As Long = &H300L  ' Bits 9-8
    Public Const ARINC_SDI_SHIFT As Integer = (8)

#End Region

    ' There are 7 types of time tag formats.
    '  Only 2 of the formats are assured for all types of boards.
    '  EXTERNAL_IRIG_64BIT is assured for boards = (19,21,22,26,R830RX, RARCPCI,RAREC, RARPCIE) and
    '   INTERNAL_USEC_64BIT is assured for = (6,11,10,16,20, R830RX, RARCPCI, RAREC, RARPCIE)
    '
    Public Const AR_TIMETAG_EXT_IRIG_64BIT As Integer = 0
    Public Const AR_TIMETAG_INT_USEC_64BIT As Integer = 1
    Public Const AR_TIMETAG_HOST_USEC_64BIT As Integer = 2
    Public Const AR_TIMETAG_INT_20USEC_32BIT As Integer = 3
    Public Const AR_TIMETAG_INT_MSEC_32BIT As Integer = 4
    Public Const AR_TIMETAG_EXT_IRIG_REF_64BIT As Integer = 5
    Public Const AR_TIMER_X20_COMPAT_32BIT As Integer = 6
    Public Const AR_TIMETAG_HOST_SEC_32BIT As Integer = 7
    Public Const AR_TIMETAG_REF_IRIG_64BIT As Integer = 8
    Public Const AR_LOG_EXT_IRIG_SAMPLE As Integer = 9

    '********** times_io  Interrogation of time tag words/
    '*  API 3.1 ONLY *
    Public Const AR_TD_DATE As Integer = (0)
    Public Const AR_TD_IRIG As Integer = (1)

    '************************* Test types BUILT-IN-TEST , BUILT IN TEST BIT  BIT/
    '*  API 3.1 ONLY *
    Public Const AR_BIT_BASIC_STARTUP As Integer = (0)
    Public Const AR_BIT_FULL_STARTUP As Integer = (1)
    Public Const AR_BIT_PERIODIC As Integer = (2)           ' *  API 3.1 ONLY *
    Public Const AR_BIT_INT_LOOPBACK As Integer = (3)
    Public Const AR_BIT_EXT_LOOPBACK As Integer = (4)
    Public Const AR_BIT_PARTIAL_SRAM As Integer = (8)       ' *  API 3.1 ONLY *
    Public Const AR_BIT_FULL_SRAM As Integer = (9)
    Public Const AR_BIT_SELECT_SRAM_MIN As Integer = (100)
    ''' <summary>
    ''' The select-SRAM test numbers span 100 to 1123 inclusive, which is 1024 values.
    ''' </summary>
    Public Const AR_BIT_SELECT_SRAM_MAX As Integer = (1123)

    ''' <summary>
    ''' This value is negative, so it cannot collide with a real repetition count.
    ''' </summary>
    Public Const ARU_SCHED_MSG_INFINITE As Integer = (-1)   ' Infinite number of repetitions tags

#End Region



#Region "CEI API Methods"

    ' Prototypes for CEI functions defined as ints.

    Public Declare Function ar_board_test Lib "CDEV_API.dll" (ByVal board As Short, ByVal testType As Short) As Short
    ''' <summary>
    ''' Declare binds late, so CDEV_API.dll is loaded on the first call to any of these functions.
    ''' If the DLL or an entry point cannot be found, DllNotFoundException or
    ''' EntryPointNotFoundException is thrown at that call, not when this class is first used.
    ''' </summary>
    Public Declare Function ar_bypass_wrap_test Lib "CDEV_API.dll" (ByVal board As Short, ByVal bypass As Short) As Short
    Public Declare Function ar_close Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Function ar_define_msg Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal rate1 As Short, ByVal start As Short, ByVal data As Integer) As Short
    ''' <summary>
    ''' messageEntry refers to one AR_SCHEDULED_MSG_ENTRY_TYPE. When numberOfEntries is more than
    ''' one, pass the first element of an array holding that many entries.
    ''' </summary>
    Public Declare Function ar_define_msg_block Lib "CDEV_API.dll" (ByVal numberOfEntries As Integer, ByRef messageEntry As AR_SCHEDULED_MSG_ENTRY_TYPE) As Short
    Public Declare Function ar_enh_label_filter Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal label As Short, ByVal sdi As Short, ByVal essm As Short, ByVal action As Short) As Integer
    Public Declare Function ar_execute_bit Lib "CDEV_API.dll" (ByVal board As Short, ByVal test_type As Short) As Short
    ''' <summary>
    ''' ARINCData and TimeTag are each a single Integer passed by reference. To receive more than
    ''' one word, pass the first element of arrays with room for at least MaxWords entries, and read
    ''' back only ActualCount of them.
    ''' </summary>
    Public Declare Function ar_getblock Lib "CDEV_API.dll" (ByVal board As Integer, ByVal channel As Integer, ByVal MaxWords As Integer, ByVal Offset717 As Integer, ByRef ActualCount As Integer, ByRef ARINCData As Integer, ByRef TimeTag As Integer) As Integer
    ''' <summary>
    ''' For ar_getblock_t, join the two halves as (CLng(timeTagMsw) &lt;&lt; 32) Or
    ''' (CLng(timeTagLsw) And &amp;HFFFFFFFFL). The mask matters because timeTagLsw is a signed
    ''' Integer. For example, Msw 1 and Lsw -1 (&amp;HFFFFFFFF) give &amp;H1FFFFFFFF, which is
    ''' 8589934591. Without the mask the sign bits of -1 would swamp the high word.
    ''' </summary>
    Public Declare Function ar_getblock_t Lib "CDEV_API.dll" (ByVal board As Integer, ByVal channel As Integer, ByVal maxMessages As Integer, ByRef actualCount As Integer, ByRef msgChan As Integer, ByRef data As Integer, ByRef timeTagMsw As Integer, ByRef timeTagLsw As Integer) As Integer
    Public Declare Function ar_get_boardtype Lib "CDEV_API.dll" (ByVal board As Short) As Short
    ''' <summary>
    ''' item is passed as Short, so every item code in this class must stay below 32768. The
    ''' largest, ARU_TX_CH20_GAP_INJ at 3719, is well inside that limit.
    ''' </summary>
    Public Declare Function ar_get_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal item As Short) As Integer
    ''' <summary>
    ''' value is 16-bit in both device config calls, unlike the Integer value taken by
    ''' ar_set_config. A setting above 32767 or below -32768 cannot pass through
    ''' ar_set_device_config or come back from ar_get_device_config.
    ''' </summary>
    Public Declare Function ar_get_device_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal item As Short, ByRef value As Short) As Short
    Public Declare Function ar_get_573_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal item As Short, ByRef value As Integer) As Short

#Region "Get functions and there compliments, put functions"

    Public Declare Function ar_get_429_message Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal waitState As Short, ByRef data As Integer, ByRef timetag As Integer) As Short
    Public Declare Function ar_get_573_frame Lib "CDEV_API.dll" (ByVal board As Short, ByRef numberWords As Integer, ByRef destination As Integer) As Short
    ''' <summary>
    ''' This is a Sub, so it returns no status code. Success or failure cannot be checked from its
    ''' result the way it can for ar_get_latest_t.
    ''' </summary>
    Public Declare Sub ar_get_latest Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal label As Short, ByRef data As Integer, ByRef seq_num As Byte)
    ''' <summary>
    ''' The time tag here is a 64-bit Long. The timetag from ar_getnextt and ar_getwordt is a 32-bit
    ''' Integer, so the two do not carry the same width of time.
    ''' </summary>
    Public Declare Function ar_get_latest_t Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal label As Short, ByRef data As Integer, ByRef timetag As Long) As Integer
    Public Declare Function ar_getnext Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef destination As Integer) As Short
    Public Declare Function ar_getnextt Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef data As Integer, ByRef timetag As Integer) As Short

    ' Maintained for ADA5 compatiblity, please use the more acurate timetag reads instead.
    Public Declare Function ar_getnext_xt Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef data As Integer, ByRef timetag As AR_TIMETAG_TYPE) As Short
    Public Declare Function ar_getword Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef destination As Integer) As Short
    Public Declare Function ar_getwordt Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef data As Integer, ByRef timetag As Integer) As Short

    ' Maintained for ADA5 compatiblity, please use the more acurate timetag reads instead.
    Public Declare Function ar_getword_xt Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByRef data As Integer, ByRef timetag As AR_TIMETAG_TYPE) As Short
    Public Declare Function ar_get_rx_count Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short) As Integer
    Public Declare Function ar_get_snap_data Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal label As Short, ByVal sdi As Short, ByRef data As Integer) As Integer
    Public Declare Function ar_get_status Lib "CDEV_API.dll" (ByVal board As Short, ByRef state As Short) As Short
    Public Declare Function ar_get_storage_mode Lib "CDEV_API.dll" (ByVal board As Short, ByRef mode As Short) As Short
    Public Declare Function ar_get_timercntl Lib "CDEV_API.dll" (ByVal board As Short) As Integer

#End Region

    Public Declare Function ar_go Lib "CDEV_API.dll" (ByVal board As Short) As Short


#Region "Interrupt related functions"
#End Region

    Public Declare Function ar_hw_interrupt_buffer_read Lib "CDEV_API.dll" (ByVal board As Short, ByRef numberOfWords As Integer, ByRef data As Integer) As Integer
    Public Declare Function ar_initialize_device Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Function ar_initialize_api Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Function ar_interrupt_queue_read Lib "CDEV_API.dll" (ByVal board As Short, ByRef numberOfWords As Integer, ByRef data As Integer) As Integer
    Public Declare Function ar_label_filter Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal label As Short, ByVal action As Short) As Short
    Public Declare Function ar_loadslv Lib "CDEV_API.dll" (ByVal board As Short, ByVal base_seg As Integer, ByVal base_port As Integer, ByVal ram_size As Short) As Short
    Public Declare Function ar_modify_msg Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal msgNumber As Short, ByVal rate As Short, ByVal data As Integer) As Short
    Public Declare Function ar_num_rchans Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Function ar_num_xchans Lib "CDEV_API.dll" (ByVal board As Short) As Short

#Region "More put_message functions"

    ' only dedicated mode
    Public Declare Function ar_put_429_message Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal data As Integer) As Short
    ''' <summary>
    ''' numberWords is a 32-bit Integer, as ar_get_573_frame's count is. The frame words go in as
    ''' Short here, while ar_get_573_frame returns its words as Integer.
    ''' </summary>
    Public Declare Function ar_put_573_frame Lib "CDEV_API.dll" (ByVal board As Short, ByVal numberWords As Integer, ByRef transmitCount As Integer, ByRef arincData As Short) As Short
    ''' <summary>
    ''' ARINCData is a single Integer passed by reference. To send a block, pass the first element
    ''' of an array holding MaxWords words; ActualCount comes back through its own reference.
    ''' </summary>
    Public Declare Function ar_putblock Lib "CDEV_API.dll" (ByVal board As Integer, ByVal channel As Integer, ByVal MaxWords As Integer, ByVal Offset717 As Integer, ByRef ARINCData As Integer, ByRef ActualCount As Integer) As Integer
    ''' <summary>
    ''' channels and data are single Integers passed by reference. For several messages, pass the
    ''' first element of each of two arrays with at least maxMessages entries.
    ''' </summary>
    Public Declare Function ar_putblock_multi_chan Lib "CDEV_API.dll" (ByVal board As Integer, ByVal maxMessages As Integer, ByRef channels As Integer, ByRef data As Integer, ByRef actualCount As Integer) As Integer
#End Region

    Public Declare Function ar_putword Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal xmit_data As Integer) As Short
    Public Declare Function ar_query_device Lib "CDEV_API.dll" (ByVal board As Short, ByRef boardType As Short) As Short
    Public Declare Function ar_reset Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Function ar_set_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal item As Short, ByVal value As Integer) As Short
    Public Declare Function ar_set_device_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal channel As Short, ByVal item As Short, ByVal value As Short) As Short
    Public Declare Function ar_set_multithread_protect Lib "CDEV_API.dll" (ByVal board As Short, ByVal state As Short) As Short
    Public Declare Function ar_set_preload_config Lib "CDEV_API.dll" (ByVal board As Short, ByVal item As Short, ByVal value As Integer) As Integer
    Public Declare Function ar_set_raw_mode Lib "CDEV_API.dll" (ByVal board As Short, ByVal direction As Short, ByVal channel As Short, ByVal control As Short) As Short
    Public Declare Function ar_set_storage_mode Lib "CDEV_API.dll" (ByVal board As Short, ByVal flag As Short) As Short
    Public Declare Sub ar_sleep Lib "CDEV_API.dll" (ByVal sleep_ms As Integer)
    Public Declare Function ar_stop Lib "CDEV_API.dll" (ByVal board As Short) As Short
    Public Declare Sub ar_version Lib "CDEV_API.dll" (ByRef version As String)
    Public Declare Sub ar_wait Lib "CDEV_API.dll" (ByVal nsecs As Single)
    Public Declare Sub ar_convert_time_to_string Lib "CDEV_API.dll" (ByVal board As Short, ByVal displayFormat As Short, ByRef timeIn As AR_TIMETAG_TYPE, ByRef timeString As String)
#End Region

End Class
