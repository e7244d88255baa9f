''' <summary>
''' Shared enumerations and plain data structures used across the program for asynchronous request
''' kinds, sweep and list settings, modulation identifiers, settings categories, serial number
''' targets and communication status codes; they hold no logic and are tied together only through
''' fields such as LIST_SWEEP_INDEXING.
''' </summary>
Public Enum APSINAsyncFunTypes
    OTHERS = 0
    QUERY = 1
    WRITE = 2
    READ = 3
End Enum

Public Structure CHANNEL_SWEEP_DATA
    Public START_FREQ As Double
    Public STOP_FREQ As Double
    Public START_POW As Double
    Public STOP_POW As Double
    Public CHANNEL_DELAY_MS As Double
    Public SWEEP_CHANNEL As Boolean
    Public LIST_SWEEP_FREQ As Boolean
    Public LIST_SWEEP_POW As Boolean
    ''' <summary>
    ''' Holds a SWEEP_INDEXING value (UP, DOWN or RAND); in a fresh structure it starts as UP
    ''' because that member is 0.
    ''' </summary>
    Public LIST_SWEEP_INDEXING As SWEEP_INDEXING
End Structure

Public Enum FILEDIR
    SEND = 1
    RECEIVE = 2
End Enum

Friend Structure ListEntry
    Public frequency As ULong
    Public power As Double
    Public dwell_time As Double
    Public delay_time As Double
End Structure

Public Enum OPER_reg
    OPER_SWE = 8
End Enum

Public Enum PEVERS
    NONE = 0
    PE1 = 1
    PE2 = 2
    PE3 = 3
    PE4 = 4
End Enum

Public Enum RF_BLANKING
    NONE = 0
    INDIVIDUAL = 1
    COMMON = 2
End Enum

Public Enum ReplaceID
    NONE = 0
    PULM_INT_WIDT = 1
    PULM_INT_PER = 2
    FREQ = 3
    POW = 4
    AM_DEPT = 5
    AM_SENS = 6
End Enum

Public Enum SWEEP_INDEXING
    UP = 0
    DOWN = 1
    RAND = 2
End Enum

Public Enum SWEEP_MODE
    FREQ = 0
    POW = 1
    LIST = 2
End Enum

Public Enum SettingsCategory
    general = 0
    channel_settings = 1
    frequency_settings = 2
    power_settings = 3
    sweep_settings = 4
    list_settings = 5
    pulse_modulation_settings = 6
    trigger_settings = 7
    chirp_settings = 8
    frequency_modulation_settings = 9
    phase_modulation_settings = 10
    frequency_reference_settings = 11
    amplitude_modulation_settings = 12
    low_frequency_output_settings = 13
    AVIO = 14
    fcp_settings = 15
    NO_CATEGORY = 16
End Enum

Public Enum ViStatus
    ''' <summary>
    ''' VI_SUCCESS and VI_ERR_NONE share the value 0, so a status compared against either name
    ''' matches the same result.
    ''' </summary>
    VI_SUCCESS = 0
    VI_ERR_NONE = 0
    ''' <summary>
    ''' The negative values follow the VISA status code convention, in which errors are negative.
    ''' </summary>
    VI_ERROR_SYSTEM_ERROR = -1073807360
    VI_ERROR_TMO = -1073807339
    VI_ERROR_CONN_LOST = -1073807194
    VI_ERROR_INV_RSRC_NAME = -1073807342
End Enum

Public Enum SERIALNUMBER_ID
    UNIT = 0
    CH1 = 1
    CH2 = 2
    CH3 = 3
    CH4 = 4
End Enum
