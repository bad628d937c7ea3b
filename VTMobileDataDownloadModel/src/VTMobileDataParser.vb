' Decodes one save record downloaded from the device, given as a flat list of byte values, into
' readable fields. These cover header flags and versions, a title, a timestamp, pressure and
' temperature, per-signal and per-breath-parameter statistics, the last breath's parameters and
' the stored signal samples. The constants map each item to its byte offset, and LoadFromBuffer
' walks those offsets in a fixed order. It relies on ReadStatsRecord and ExtractRecordValue, which
' in turn use ExtractWord and ExtractDoubleWord to assemble little-endian integers. Raw integers
' are turned into signed values where needed and divided by 100. Results land in instance fields,
' except the last breath parameters, which go to a Shared object common to every parser instance.
Imports VTMobileCommon
Imports System.Globalization

'The structures below are not going to marshalled
#Region "Data Definitions Begin"


''' <summary>
''' Each instance represents one loaded record. Call LoadFromBuffer before reading the fields, since
''' until then they keep their default values.
''' </summary>
Public Class VTMobileDataParser

#Region " Global Constants "

    Public Const SensorTypeAuditFlow As Integer = 1
    Public Const SensorTypeLowPress As Integer = 3
    Public Const SensorTypeNeonateFlow As Integer = 4
    ''' <summary>
    ''' Equals the byte size of the sample block, 15000, not a sample count. At SigStructSize 10
    ''' bytes per sample, that block holds 1500 samples.
    ''' </summary>
    Public Const VTMobSignalArraySize As Integer = SaveRecordsSignalBlockSize

    ' Parameter ID's
    Public Const NBP As Integer = 11
    Public Const NSS As Integer = 8
    '''<summary>
    ''' NSS Parameter ID's
    '''</summary>
    Public Const BPTVE As Integer = 0
    ''' <summary>
    ''' These ids index BreathParamStats, which LoadFromBuffer fills for ids 0 through 10.
    ''' </summary>
    Public Const BPMV As Integer = 1
    Public Const BPPIF As Integer = 2
    Public Const BPPEF As Integer = 3
    Public Const BPPIP As Integer = 4
    Public Const BPPEEP As Integer = 5
    Public Const BPIPP As Integer = 6
    Public Const BPMAP As Integer = 7
    Public Const BPRR As Integer = 8
    Public Const BPInTime As Integer = 9
    Public Const BPExTime As Integer = 10

    ' Signal ID's
    Public Const SigFlow As Integer = 0
    ''' <summary>
    ''' Signal ids index SignalStats. LoadFromBuffer fills each of these except SigLpress, whose
    ''' stats it never reads.
    ''' </summary>
    Public Const SigVolume As Integer = 1
    Public Const SigApress As Integer = 2
    Public Const SigHpress As Integer = 3
    Public Const SigOxygen As Integer = 4
    Public Const SigLpress As Integer = 5
    Public Const SigRelHum As Integer = 6
    Public Const SigTemp As Integer = 7

    'Litteral for Invalidity, bigger than max reasonable parameter value but fits in an int and a word
    Public Const InvalidValue As Integer = 32767 '0x7fff
    ''' <summary>
    ''' Sentinel for 4-byte fields. ExtractRecordValue compares the raw unsigned value against it
    ''' but then returns InvalidValue, so callers see the same 32767 marker for both widths.
    ''' </summary>
    Public Const InvalidValueLong As Long = 2147483647

#End Region

#Region " Variables "

    ''' <summary>
    ''' Shared across all instances, so loading one record overwrites the values another instance
    ''' loaded. IE keeps its old value whenever a record's E ratio is zero.
    ''' </summary>
    Public Shared LastbreathParameters As New TParamStruct  'Shared, for faster  access

#End Region

#Region " Save Data Definitions Begin "

    ''' <summary>
    ''' Header bytes at offsets 0 to 5 are single-byte fields read directly, with no word assembly.
    ''' </summary>
    Public Const SaveRecordsInUseOffset As Integer = 0           '; 00
    Public Const SaveRecordsMainVerOffset As Integer = 1        '; 01
    Public Const SaveRecordsSubVerOffset As Integer = 2  '; 02
    Public Const SaveRecordsBuildVerOffset As Integer = 3     '; 03
    Public Const SaveRecordsReadonlyOffset As Integer = 4       '; 04 ' is read only
    Public Const SaveRecordsSensorTypeOffset As Integer = 5   '; 05 ' Sensor Type 1=audit,  2=NIV,  3=OEM, 4=neonate

    ' Area 1 - Contains name and sample time of record, plus baromtric pressure used ' when stats were factory verified
    Public Const SaveRecordsNameStringOffset As Integer = 10            '; '  Save record file name
    ''' <summary>
    ''' Though marked deprecated, these offsets are still read by LoadFromBuffer for hour, minute
    ''' and second when it builds the timestamp.
    ''' </summary>
    Public Const SaveRecordsTimeHourOffset As Integer = 40       '; Depricated
    Public Const SaveRecordsTimeMinuteOffset As Integer = 41     '; Depricated
    Public Const SaveRecordsTimeSecondOffset As Integer = 42     '; Depricated
    Public Const SaveRecordsTimeDayOffset As Integer = 43
    Public Const SaveRecordsTimeMonthOffset As Integer = 44
    ''' <summary>
    ''' One byte added to 2000, so the stored year can span 256 consecutive years.
    ''' </summary>
    Public Const SaveRecordsTimeYearOffset As Integer = 45
    ''' <summary>
    ''' An unsigned little-endian word at 75 and 76, stored in hundredths.
    ''' </summary>
    Public Const SaveRecordsBaroOffset As Integer = 75           '; 4b - last record

    ''' <summary>
    ''' Read as a signed word in hundredths, so raw 0xFFFE gives -0.02.
    ''' </summary>
    Public Const SaveRecordsInternalTempOffset As Integer = 77  ' for future use

    ' Board Factory Statistics Revision 0x20
    ' Had to put everything togrther so that we can cast OOPs style
    Public Const SaveRecordsStatsSize As Integer = 238
    Public Const SaveRecordsSignalStatsOffset As Integer = 100        ' Start of all signal Stats
    Public Const SaveRecordsFlowStatsOffset As Integer = 100           ' FlowStats
    Public Const SaveRecordsApressStatsOffset As Integer = 134         ' APressStats
    Public Const SaveRecordsHpressStatsOffset As Integer = 168         ' HPressStats
    Public Const SaveRecordsVolumeStatsOffset As Integer = 202         ' VolumeStats
    Public Const SaveRecordsTempStatsOffset As Integer = 236          ' TempStats
    Public Const SaveRecordsRelHumStatsOffset As Integer = 270        ' RelHumStats
    Public Const SaveRecordsOxygenStatsOffset As Integer = 304         ' OxygenStats

    ''' <summary>
    ''' There are eleven breath stats blocks, and 11 × 34 = 374, so they cover 350 through 723,
    ''' again 34 bytes apart.
    ''' </summary>
    Public Const SaveRecordsBreathStatsSize As Integer = 374
    Public Const SaveRecordsBreathStatsOffset As Integer = 350        ' Start of all Breath Stats
    Public Const SaveRecordsVTStatsOffset As Integer = 350         ' VTStats
    Public Const SaveRecordsMVStatsOffset As Integer = 384         ' MVStats
    Public Const SaveRecordsPIFStatsOffset As Integer = 418         ' PIFStats
    Public Const SaveRecordsPEFStatsOffset As Integer = 452         ' PEFStats
    Public Const SaveRecordsPIPStatsOffset As Integer = 486         ' PIPStats
    Public Const SaveRecordsPEEPStatsOffset As Integer = 520        ' PEEPStats
    Public Const SaveRecordsMAPStatsOffset As Integer = 554      ' MAPStats
    Public Const SaveRecordsIPPStatsOffset As Integer = 588      ' IPPStats
    Public Const SaveRecordsRRStatsOffset As Integer = 622      ' RRStats
    Public Const SaveRecordsTIStatsOffset As Integer = 656      ' TIStats
    Public Const SaveRecordsTEStatsOffset As Integer = 690      ' TEStats

    ' Board Breath Paramaters Revision 0x20
    ' Had to put everything togrther so that we can cast OOPs style

    Public Const SaveRecordsBreathParamsOffset As Integer = 750
    Public Const SaveRecordsBreathParamsSize As Integer = 50
    ''' <summary>
    ''' SignalCount and SignalHead are little-endian words at 990 and 992. Samples start at 1000,
    ''' SigStructSize bytes each, within a block of 15000 bytes.
    ''' </summary>
    Public Const SaveRecordsSignalCountOffset As Integer = 990
    Public Const SaveRecordsSignalHeadOffset As Integer = 992
    Public Const SaveRecordsSignalBlockOffset As Integer = 1000
    Public Const SaveRecordsSignalBlockSize As Integer = 15000

    'Stats Struct Offsets
    Public Const StatsStructSize As Integer = 34
    Public Const StatsStructMinOffset As Integer = 0
    Public Const StatsStructMaxOffset As Integer = 4
    Public Const StatsStructAvgOffset As Integer = 8
    Public Const StatsStructAvgAccumOffset As Integer = 12
    Public Const StatsStructSampsOffset As Integer = 16
    Public Const StatsStructInstAvgAccumOffset As Integer = 20
    Public Const StatsStructInstAvgOffset As Integer = 24
    Public Const StatsStructInstAvgCountOffset As Integer = 28
    Public Const StatsStructNewMinOffset As Integer = 32
    Public Const StatsStructNewMaxOffset As Integer = 33


#End Region

#Region " Save Data Definitions "

    'Breath Paramaters Struct Offset
    Public Const BreathParametersSize As Integer = 50
    Public Const BreathStructIRatioOffset As Integer = 0
    Public Const BreathStructERatioOffset As Integer = 2
    Public Const BreathStructRespRateOffset As Integer = 4
    Public Const BreathStructITimeOffset As Integer = 6
    Public Const BreathStructETimeOffset As Integer = 8
    Public Const BreathStructIHoldOffset As Integer = 10
    Public Const BreathStructEHoldOffset As Integer = 12
    Public Const BreathStructMVInspOffset As Integer = 14
    Public Const BreathStructTVInspOffset As Integer = 18
    Public Const BreathStructTVExpOffset As Integer = 22
    Public Const BreathStructPIFOffset As Integer = 26
    Public Const BreathStructPEFOffset As Integer = 28
    Public Const BreathStructRessistanceOffset As Integer = 30
    Public Const BreathStructMAPOffset As Integer = 32
    Public Const BreathStructPIPOffset As Integer = 34
    Public Const BreathStructPEPOffset As Integer = 36
    Public Const BreathStructPEEPOffset As Integer = 38
    Public Const BreathStructIPPOffset As Integer = 40
    Public Const BreathStructMIPOffset As Integer = 42
    Public Const BreathStructMinPawOffset As Integer = 44
    Public Const BreathStructTrigPressOffset As Integer = 46
    Public Const BreathStructComplianceOffset As Integer = 48

    'Signasl struct offsets
    Public Const SigStructSize As Integer = 10
    Public Const SigStructFlowOffset As Integer = 0
    Public Const SigStructVolumeOffset As Integer = 2
    Public Const SigStructApressOffset As Integer = 6
    Public Const SigStructHpressOffset As Integer = 8

#End Region

#Region " Unit Constants "

    ' Pressure Units
    Public Const UnitsNone As Integer = 0
    Public Const UnitsCMH20 As Integer = UnitsNone + 1
    Public Const UnitsMMHG As Integer = UnitsCMH20 + 1
    Public Const UnitsPSI As Integer = UnitsMMHG + 1
    Public Const UnitsKPA As Integer = UnitsPSI + 1
    Public Const UnitsBAR As Integer = UnitsKPA + 1
    Public Const UnitsMBAR As Integer = UnitsBAR + 1
    Public Const UnitsATM As Integer = UnitsMBAR + 1
    Public Const UnitsInchH2O As Integer = UnitsATM + 1
    Public Const UnitsInchHG As Integer = UnitsInchH2O + 1

    ''' <summary>
    ''' Min and Max bound each category inclusively, so a pressure code lies between 1 and 9.
    ''' </summary>
    Public Const UnitsPressMin As Integer = UnitsCMH20
    Public Const UnitsPressMax As Integer = UnitsInchHG

    ' Flow Units
    Public Const UnitsLPM As Integer = UnitsInchHG + 1
    Public Const UnitsCFM As Integer = UnitsLPM + 1
    Public Const UnitsLPS As Integer = UnitsCFM + 1
    Public Const UnitsMLMin As Integer = UnitsLPS + 1
    Public Const UnitsMLSec As Integer = UnitsMLMin + 1

    Public Const UnitsFlowMin As Integer = UnitsLPM
    Public Const UnitsFlowMax As Integer = UnitsMLSec

    ' Volume Units
    Public Const UnitsLiters As Integer = UnitsMLSec + 1
    Public Const UnitsCF As Integer = UnitsLiters + 1
    Public Const UnitsMilliLiters As Integer = UnitsCF + 1

    Public Const UnitsVolMin As Integer = UnitsLiters
    Public Const UnitsVolMax As Integer = UnitsMilliLiters

    ' Oxygen 
    Public Const UnitsPercent As Integer = UnitsMilliLiters + 1

    ' Breath rate
    Public Const UnitsBPM As Integer = UnitsPercent + 1

    ' Time
    Public Const UnitsSeconds As Integer = UnitsBPM + 1

    ' Temperature
    Public Const UnitsDegressK As Integer = UnitsSeconds + 1
    Public Const UnitsDegressC As Integer = UnitsDegressK + 1
    Public Const UnitsDegressF As Integer = UnitsDegressC + 1

    Public Const UnitsTempMin As Integer = UnitsDegressK
    Public Const UnitsTempMax As Integer = UnitsDegressF

    ' Volts
    Public Const UnitsVolts As Integer = UnitsDegressF + 1

    ' Compliance
    Public Const UnitsMLCMH2O As Integer = UnitsVolts + 1

    ' Ratio
    Public Const UnitsRATIO As Integer = UnitsMLCMH2O + 1

    Public Const UnitsMaxType As Integer = UnitsRATIO
    Public Const UnitsTypeDescSize As Integer = 10

#End Region

#Region "Private Types"
    ''' <summary>
    ''' Holds one decoded sample together with its scaling flags. LoadFromBuffer fills the smaller
    ''' TVTMobSiglet instead.
    ''' </summary>
    Public Structure TSigStruct
        Public Flow As Single
        Public Volume As Single
        Public AirwayPress As Single
        Public LowPress As Single
        Public HighPress As Single
        Public BarometricPress As Single
        Public Oxygen As Single
        Public Temperature As Single
        Public RelativeHumidity As Single
        Public Counter As Integer
        Public NewBreath As Boolean
        Public Flowx1000 As Boolean
        Public Hpressx100 As Boolean


    End Structure

    'Signal points arranged for text file writing.
    Public Structure TVTMobSiglet
        Public Flow As Single
        Public Volume As Single
        Public Apress As Single
        Public Hpress As Single
    End Structure

    ''' <summary>
    ''' The Force values come from a record through ReadStatsRecord. The name, unit and decimal
    ''' fields are set separately through InitStats, and a freshly returned struct leaves those
    ''' strings Nothing.
    ''' </summary>
    Public Structure TSignalStats

        Public ForceMin As Double
        Public ForceMax As Double
        Public ForceAvg As Double
        Public ForceInst As Double
        Public ParamLongName As String
        Public ParamShortName As String
        Public UnitName As String
        Public UnitValue As String
        Public DecimalPlaces As Short

        ''' <summary>
        ''' Copies only the labels and leaves the Force values as they were. Any exception is logged
        ''' and rethrown.
        ''' </summary>
        Public Sub InitStats(ByVal _ParamLongname As String, ByVal _ParamShortName As String, ByVal _UnitName As String, ByVal _UnitValue As String, ByVal _DecimalPlaces As Short)
            Try
                ParamLongName = _ParamLongname
                ParamShortName = _ParamShortName
                UnitName = _UnitName
                UnitValue = _UnitValue
                DecimalPlaces = _DecimalPlaces
            Catch ex As Exception
                LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + ex.Message, EnumMessageType.Error)
                Throw
            End Try
        End Sub

    End Structure


    ''' <summary>
    ''' Being a class, LastbreathParameters is a single shared reference whose fields LoadFromBuffer
    ''' overwrites in place. Values are the record's integers divided by 100, and IE is the
    ''' inspiratory ratio divided by the expiratory ratio.
    ''' </summary>
    Public Class TParamStruct

        '''<summary>
        ''' Public Variables
        '''</summary>

        Public ParamLongName As List(Of Short)
        Public ParamShortName As List(Of Short)
        Public Units As List(Of Short)
        Public DecPlaces As List(Of Short)

        Public TVI As Double
        Public TVE As Double
        Public MV As Double
        Public PIF As Double
        Public PEF As Double
        Public PIP As Double
        Public PEEP As Double
        Public IPP As Double
        Public MAP As Double
        Public MINP As Double
        Public ASSISTP As Double
        Public RR As Double
        Public HoldTI As Double
        Public HoldTE As Double
        Public TI As Double
        Public TE As Double
        Public IE As Double

    End Class

#End Region
    
#Region " Variables "
    'Signal stats accumulated during run.
    Public BreathParamStats(11) As TSignalStats
    ''' <summary>
    ''' Because VB bounds are inclusive, this array has 9 slots and BreathParamStats above has 12.
    ''' LoadFromBuffer fills seven of these signal slots and breath slots 0 through 10.
    ''' </summary>
    Public SignalStats(8) As TSignalStats

    'Count of active sample in buffer (us resettpr to zero for next run).
    Public SignalCount As Integer
    'Storage write point, moves forward and rolls over (also reset for next run).
    Public SignalHead As Integer
    'Array of actual samples
    Public SignalBuffer(15000) As TVTMobSiglet

    ''' <summary>
    ''' Header fields are copied byte for byte from offsets 0 to 5. Inuse and Readsonly are true for
    ''' any nonzero byte.
    ''' </summary>
    Public Inuse As Boolean
    Public FMainVersion As UInteger
    Public FBuildVersion As UInteger
    Public FSubVersion As UInteger
    Public Readsonly As Boolean
    Public SensorType As Integer
    ''' <summary>
    ''' Title is also exposed as FileName, and both read and write this same field.
    ''' </summary>
    Public Title As String
    ''' <summary>
    ''' Set by LoadFromBuffer, or left at DateTime's default value when the stored bytes do not form
    ''' a valid date and time.
    ''' </summary>
    Private datTime As DateTime
    Public BarometricPressure As Single
    Public InternalTemperature As Single

#End Region

#Region " Properties Begin "

    Public Property FileName() As String
        Get
            Return Title
        End Get

        Set(ByVal value As String)
            Title = value
        End Set
    End Property

    Public Property Dtime() As DateTime
        Get
            Return datTime
        End Get

        Set(ByVal value As DateTime)
            datTime = value
        End Set
    End Property

#End Region

#Region " Methods "
    ''' <summary>
    ''' Extracts a float value from buffer given the address and of bytes to be extracted
    ''' Dont (validate <> 0) & (valid <>invalid) arent free- so put invalid here
    ''' </summary>
    ''' <param name="buffer"> Serial Data Buffer Structure from which data is extracted</param>
    ''' <param name="address"> Address from the register starts</param>
    ''' <param name="numberOfBytes">Number of bytes to be extracted</param>
    ''' <param name="sign"> Signed int ? </param>
    Public Function ExtractRecordValue(ByVal buffer As ArrayList, ByVal address As Integer, ByVal numberOfBytes As Integer, ByVal scaleFactor As Single, ByVal validate As Boolean, ByVal sign As Boolean) As Single
        ' Reads a 2- or 4-byte little-endian integer and checks it against the invalid marker
        ' before any sign conversion or scaling. It then optionally reinterprets the value as
        ' two's complement and divides it by scaleFactor. Any numberOfBytes other than 4 is read
        ' as 2, and the Double result is narrowed to Single on return.
        Try
            Dim wordValue As UInt32
            Dim doubleWordValue As UInt64
            Dim value As Double
            If (numberOfBytes = 4) Then
                doubleWordValue = ExtractDoubleWord(buffer, address, True)
                ' The check sees the raw unsigned value, so only the exact pattern 0x7FFFFFFF
                ' matches. The marker returned is the unscaled 32767, not 327.67.
                If (validate And (doubleWordValue = InvalidValueLong)) Then 'Remmmber -1 != InvalidValueLongLong
                    Return InvalidValue
                Else
                    If sign Then
                        ' In two's complement, raw values above Int32.MaxValue wrap downward, so
                        ' 0xFFFFFFFF (4294967295) becomes -1.
                        value = Convert.ToDouble(doubleWordValue) - If(doubleWordValue > Int32.MaxValue, 4294967296.0, 0)
                    Else
                        value = doubleWordValue
                    End If
                End If
            Else
                wordValue = ExtractWord(buffer, address, True)
                ' Here raw 0x7FFF (32767) is the marker. With validate False the same bits pass
                ' through and later become 327.67 at scale 100.
                If (validate And (wordValue = InvalidValue)) Then 'Remmmber -1 != InvalidValueLongLong
                    Return InvalidValue
                Else
                    If sign Then
                        ' Raw words above 32767 lose 65536, so 0xFFFE gives -2, which becomes
                        ' -0.02 after dividing by 100.
                        value = Convert.ToDouble(wordValue) - If(wordValue > Int16.MaxValue, 65536, 0)
                    Else
                        value = wordValue
                    End If
                End If
            End If

            ' A zero or negative scale leaves the value unscaled. With a scale of 100, raw 0x2710
            ' (10000) becomes 100.0.
            If scaleFactor > 0 Then
                value = value / scaleFactor
            End If
            Return value
        Catch aNullException As System.ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + aNullException.Message, EnumMessageType.Error)
        End Try
    End Function

    ''' <summary>
    ''' Assembles four consecutive entries into one unsigned value by multiplying by 256 before
    ''' adding each next entry. With invert True the lowest address is least significant, so entries
    ''' 01 02 03 04 give 0x04030201; with invert False the same entries give 0x01020304.
    ''' </summary>
    Public Function ExtractDoubleWord(ByVal buffer As ArrayList, ByVal address As UInteger, ByVal invert As Boolean) As UInt64
        ' routine to pull out DoubleWord value from buffer at indicated address

        Dim result As UInt64
        Try
            If (invert) Then
                result = buffer(address + 3)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address + 2)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address + 1)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address)
            Else
                result = buffer(address)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address + 1)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address + 2)
                result = Convert.ToUInt64(result * 256)
                result = result + buffer(address + 3)
            End If
            Return (result)
        Catch aVTException As VTMobileDownloadException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + aVTException.Message, EnumMessageType.Error)
            Throw
        Catch aNullException As System.ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + aNullException.Message, EnumMessageType.Error)
        Catch anException As Exception
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + anException.Message, EnumMessageType.Error)
        End Try
    End Function

    ''' <summary>
    ''' Uses the same scheme for two entries. With invert True, entries 0x10 then 0x27 give 0x2710
    ''' (10000); with invert False they give 0x1027. Each entry is expected to hold a byte value,
    ''' because a larger one would spill into the higher byte's position.
    ''' </summary>
    Public Function ExtractWord(ByVal buffer As ArrayList, ByVal address As UInteger, ByVal invert As Boolean) As UInteger
        Try
            ' data goes in LSB order, MSB last

            'routine to pull out word value from buffer at indicated address

            Dim result As UInteger
            If invert Then
                result = buffer(address + 1)
                result = CUInt(result * 256)
                result = result + buffer(address)
            Else
                result = buffer(address)
                result = CUInt(result * 256)
                result = result + buffer(address + 1)
            End If
            Return result
        Catch anException As FieldAccessException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + anException.Message, EnumMessageType.Error)
        End Try
    End Function

    ''' <summary>
    ''' Reads the minimum, maximum, average and instant average of one stats block as signed,
    ''' validated 4-byte values divided by base. The accumulators, sample counts and flag bytes in
    ''' the block are skipped. A raw 0x7FFFFFFF comes back as the 32767 marker, and base is narrowed
    ''' to Single when passed on.
    ''' </summary>
    Public Function ReadStatsRecord(ByVal buff As ArrayList, ByVal address As Integer, ByVal [base] As Double) As TSignalStats
        Dim signalStat As New TSignalStats
        Try
            signalStat.ForceMin = ExtractRecordValue(buff, (address + StatsStructMinOffset), 4, [base], True, True)
            signalStat.ForceMax = ExtractRecordValue(buff, (address + StatsStructMaxOffset), 4, [base], True, True)
            signalStat.ForceAvg = ExtractRecordValue(buff, (address + StatsStructAvgOffset), 4, [base], True, True)
            signalStat.ForceInst = ExtractRecordValue(buff, (address + StatsStructInstAvgOffset), 4, [base], True, True)

        Catch anException As System.ArgumentNullException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + anException.Message, EnumMessageType.Error)
        End Try
        ' Returned even after a logged exception, holding whichever fields were read before it.
        Return signalStat
    End Function

    ''' <summary>
    ''' Fills the fields from one downloaded save record laid out as the offsets above describe.
    ''' Stats, breath parameters and samples are held in hundredths; the year counts from 2000.
    ''' </summary>
    ''' <param name="buffer">The record's bytes, one value per entry, from offset 0.</param>
    Public Sub LoadFromBuffer(ByVal buffer As ArrayList)
        ' Reads in record order. Any index past the buffer's end raises
        ' ArgumentOutOfRangeException from ArrayList, which is logged and rethrown; fields already
        ' read stay updated.
        Try
            Inuse = (buffer(SaveRecordsInUseOffset) <> 0)
            FMainVersion = buffer(SaveRecordsMainVerOffset)
            FSubVersion = buffer(SaveRecordsSubVerOffset)
            FBuildVersion = buffer(SaveRecordsBuildVerOffset)
            Readsonly = (buffer(SaveRecordsReadonlyOffset) <> 0)
            SensorType = buffer(SaveRecordsSensorTypeOffset)
            ' Cleared first so a previous record's title does not carry over. Each byte becomes
            ' one character through ChrW, so only character codes 0 to 255 can appear.
            Title = ""
            ' Stops at the first zero byte. A name with no terminator takes all 30 bytes, up to
            ' offset 39.
            For address As Integer = SaveRecordsNameStringOffset To SaveRecordsTimeHourOffset - 1
                If buffer(address) = 0 Then Exit For
                Title = Title & ChrW(buffer(address))
            Next
            Try
                ' Day and month come from offsets 43 and 44, and the year is 2000 plus the byte at
                ' 45. A zero month or day, or an hour above 23, makes the constructor throw.
                datTime = New DateTime(2000 + buffer(SaveRecordsTimeYearOffset), buffer(SaveRecordsTimeMonthOffset), buffer(SaveRecordsTimeDayOffset), _
                                       buffer(SaveRecordsTimeHourOffset), buffer(SaveRecordsTimeMinuteOffset), buffer(SaveRecordsTimeSecondOffset))
            Catch argonExc As ArgumentOutOfRangeException
                ' Falls back to DateTime's default value so a bad timestamp does not fail the
                ' whole load.
                datTime = New DateTime()
            End Try
            ' Pressure is read unsigned and temperature signed, both as words in hundredths. Raw
            ' 0x7FFF in either gives the 32767 marker.
            BarometricPressure = ExtractRecordValue(buffer, SaveRecordsBaroOffset, 2, 100, True, False)
            InternalTemperature = ExtractRecordValue(buffer, SaveRecordsInternalTempOffset, 2, 100, True, True)

            ' Each stats block sits at its own fixed offset, so these reads do not depend on one
            ' another. The SigLpress slot keeps whatever it held before.
            SignalStats(SigFlow) = ReadStatsRecord(buffer, SaveRecordsFlowStatsOffset, 100)
            SignalStats(SigApress) = ReadStatsRecord(buffer, SaveRecordsApressStatsOffset, 100)
            SignalStats(SigHpress) = ReadStatsRecord(buffer, SaveRecordsHpressStatsOffset, 100)
            SignalStats(SigVolume) = ReadStatsRecord(buffer, SaveRecordsVolumeStatsOffset, 100)
            SignalStats(SigTemp) = ReadStatsRecord(buffer, SaveRecordsTempStatsOffset, 100)
            SignalStats(SigRelHum) = ReadStatsRecord(buffer, SaveRecordsRelHumStatsOffset, 100)
            SignalStats(SigOxygen) = ReadStatsRecord(buffer, SaveRecordsOxygenStatsOffset, 100)

            ' These calls fill breath slots 0 to 10, while the twelfth slot keeps its previous
            ' contents.
            BreathParamStats(BPTVE) = ReadStatsRecord(buffer, SaveRecordsVTStatsOffset, 100)
            BreathParamStats(BPMV) = ReadStatsRecord(buffer, SaveRecordsMVStatsOffset, 100)
            BreathParamStats(BPPIF) = ReadStatsRecord(buffer, SaveRecordsPIFStatsOffset, 100)
            BreathParamStats(BPPEF) = ReadStatsRecord(buffer, SaveRecordsPEFStatsOffset, 100)
            BreathParamStats(BPPIP) = ReadStatsRecord(buffer, SaveRecordsPIPStatsOffset, 100)
            BreathParamStats(BPPEEP) = ReadStatsRecord(buffer, SaveRecordsPEEPStatsOffset, 100)
            BreathParamStats(BPMAP) = ReadStatsRecord(buffer, SaveRecordsMAPStatsOffset, 100)
            BreathParamStats(BPIPP) = ReadStatsRecord(buffer, SaveRecordsIPPStatsOffset, 100)
            BreathParamStats(BPRR) = ReadStatsRecord(buffer, SaveRecordsRRStatsOffset, 100)
            BreathParamStats(BPInTime) = ReadStatsRecord(buffer, SaveRecordsTIStatsOffset, 100)
            BreathParamStats(BPExTime) = ReadStatsRecord(buffer, SaveRecordsTEStatsOffset, 100)

            ' The breath block starts at 750. All its fields are read signed and validated, so a
            ' field holding the marker stores 32767.
            Dim breath As Integer = SaveRecordsBreathParamsOffset
            ' The E ratio is read first so the I:E quotient can skip division by zero. With raw I
            ' 100 and E 200, the ratios are 1.00 and 2.00 and IE becomes 0.5.
            Dim eRatio As Single = ExtractRecordValue(buffer, breath + BreathStructERatioOffset, 2, 100, True, True)
            If eRatio <> 0 Then
                LastbreathParameters.IE = ExtractRecordValue(buffer, breath + BreathStructIRatioOffset, 2, 100, True, True) / eRatio
            End If
            LastbreathParameters.RR = ExtractRecordValue(buffer, breath + BreathStructRespRateOffset, 2, 100, True, True)
            LastbreathParameters.TI = ExtractRecordValue(buffer, breath + BreathStructITimeOffset, 2, 100, True, True)
            LastbreathParameters.TE = ExtractRecordValue(buffer, breath + BreathStructETimeOffset, 2, 100, True, True)
            LastbreathParameters.HoldTI = ExtractRecordValue(buffer, breath + BreathStructIHoldOffset, 2, 100, True, True)
            LastbreathParameters.HoldTE = ExtractRecordValue(buffer, breath + BreathStructEHoldOffset, 2, 100, True, True)
            ' MV, TVI and TVE are the three 4-byte fields in the breath block; the rest are words.
            LastbreathParameters.MV = ExtractRecordValue(buffer, breath + BreathStructMVInspOffset, 4, 100, True, True)
            LastbreathParameters.TVI = ExtractRecordValue(buffer, breath + BreathStructTVInspOffset, 4, 100, True, True)
            LastbreathParameters.TVE = ExtractRecordValue(buffer, breath + BreathStructTVExpOffset, 4, 100, True, True)
            LastbreathParameters.PIF = ExtractRecordValue(buffer, breath + BreathStructPIFOffset, 2, 100, True, True)
            LastbreathParameters.PEF = ExtractRecordValue(buffer, breath + BreathStructPEFOffset, 2, 100, True, True)
            LastbreathParameters.MAP = ExtractRecordValue(buffer, breath + BreathStructMAPOffset, 2, 100, True, True)
            LastbreathParameters.PIP = ExtractRecordValue(buffer, breath + BreathStructPIPOffset, 2, 100, True, True)
            LastbreathParameters.PEEP = ExtractRecordValue(buffer, breath + BreathStructPEEPOffset, 2, 100, True, True)
            LastbreathParameters.IPP = ExtractRecordValue(buffer, breath + BreathStructIPPOffset, 2, 100, True, True)
            LastbreathParameters.MINP = ExtractRecordValue(buffer, breath + BreathStructMinPawOffset, 2, 100, True, True)
            ' Trigger pressure lands in ASSISTP. The PEP, resistance, MIP and compliance fields of
            ' the block are not read.
            LastbreathParameters.ASSISTP = ExtractRecordValue(buffer, breath + BreathStructTrigPressOffset, 2, 100, True, True)

            ' Count and head are unsigned words. The head is stored as is, and the samples are
            ' copied from slot 0 onward without using it.
            SignalCount = ExtractWord(buffer, SaveRecordsSignalCountOffset, True)
            SignalHead = ExtractWord(buffer, SaveRecordsSignalHeadOffset, True)
            ' The buffer must hold at least 1000 + 10 × SignalCount entries. With a count of zero
            ' the loop does not run, and SignalBuffer keeps whatever samples it held.
            For sample As Integer = 0 To SignalCount - 1
                ' For example, sample 3 starts at 1000 + 3 × 10 = 1030, so its volume occupies
                ' 1032 through 1035.
                Dim address As Integer = SaveRecordsSignalBlockOffset + sample * SigStructSize
                ' Samples are not validated, so raw 0x7FFF is stored as 327.67 rather than as the
                ' marker.
                SignalBuffer(sample).Flow = ExtractRecordValue(buffer, address + SigStructFlowOffset, 2, 100, False, True)
                SignalBuffer(sample).Volume = ExtractRecordValue(buffer, address + SigStructVolumeOffset, 4, 100, False, True)
                SignalBuffer(sample).Apress = ExtractRecordValue(buffer, address + SigStructApressOffset, 2, 100, False, True)
                SignalBuffer(sample).Hpress = ExtractRecordValue(buffer, address + SigStructHpressOffset, 2, 100, False, True)
            Next
        Catch anException As ArgumentOutOfRangeException
            LogClass.LogMessages(Me, "Exception while parsing" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "\n " + anException.Message, EnumMessageType.Error)
            Throw
        End Try
    End Sub

#End Region

End Class
#End Region
