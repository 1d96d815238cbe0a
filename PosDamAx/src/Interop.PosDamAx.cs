/*
 * Declares the fixed-value, int-backed enums and the sensor record that PosDamAx exchanges across
 * a COM or native boundary, each tagged with a GUID for a stable COM identity. XmlSensorT is
 * passed as a flat block of memory, so its field order and every enum's numeric value form a
 * binary contract with the other side.
 */
namespace PosDamAx
{
  using System;
  using System.Runtime.InteropServices;
  
  /// <summary>
  /// The numbering differs from XmlSensorUnitsT (switch is 8 here, 6 there), so casting an integer
  /// from one enum to the other yields the wrong unit.
  /// </summary>
  [Guid("A93970F2-A01E-4C33-812E-5C43E493FAF0")]
  public enum SnmpTrapsUnitT
  {
    
    SNMPTRAPS_UNIT_CELSIUS = 0,
    
    SNMPTRAPS_UNIT_FAHRENHEIT = 1,
    
    SNMPTRAPS_UNIT_KELVIN = 2,
    
    SNMPTRAPS_UNIT_PERCENT = 3,
    
    SNMPTRAPS_UNIT_VOLT = 4,
    
    SNMPTRAPS_UNIT_MILIAMPER = 5,
    
    SNMPTRAPS_UNIT_NOUNIT = 6,
    
    SNMPTRAPS_UNIT_PULSE = 7,
    
    SNMPTRAPS_UNIT_SWITCH = 8,
    
    SNMPTRAPS_UNIT_UNKNOWN = 9,
  }
  
  [Guid("18897F77-43E3-42E8-897B-85CCEFEF6412")]
  public enum XmlFamilyT
  {
    
    FAMILY_POSEIDON = 0,
    
    FAMILY_DAMOCLES = 1,
    
    /// <summary>
    /// FAMILY_UNKNOWN is 2, not the highest value, so families 3 to 5 sort above it; the same holds
    /// for TYPE_UNKNOWN (8) before TYPE_COUNTER (9).
    /// </summary>
    FAMILY_UNKNOWN = 2,
    
    FAMILY_STE = 3,
    
    FAMILY_PWR = 4,
    
    SensVirtual = 5,
  }
  
  [Guid("32187452-D5D3-4D39-BB6C-7E8475D2A70B")]
  public enum XmlSensorAlarmT
  {
    
    ALARM_INACTIVE = 0,
    
    ALARM_ACTIVE_IF_ON = 1,
    
    ALARM_ACTIVE_IF_OFF = 2,
    
    ALARM_SNMP_TRAP_ONLY = 3,
    
    ALARM_EMAIL_AND_SMS = 4,
    
    ALARM_ALL = 5,
    
    ALARM_UNKNOWN = 6,
  }
  
  [Guid("3326B1A3-6446-4E63-9597-B74F0AEC01B6")]
  public enum XmlSensorEnumToStrT
  {
    
    XMLE2S_FAMILY = 0,
    
    XMLE2S_ID = 1,
    
    XMLE2S_VALUE = 2,
    
    XMLE2S_MIN = 3,
    
    XMLE2S_MAX = 4,
    
    XMLE2S_HYST = 5,
    
    XMLE2S_SENSTYPE = 6,
    
    XMLE2S_ALARM = 7,
    
    XMLE2S_STATE = 8,
    
    XMLE2S_MODE = 9,
    
    XMLE2S_TIME = 10,
    
    XMLE2S_UNITS = 11,
    
    XMLE2S_COUNTER = 12,
    
    XMLE2S_CALIB = 13,
  }
  
  [Guid("9860212D-0139-401A-B924-431236E3445B")]
  public enum XmlSensorModeT
  {
    
    MODE_MANUAL_CONTROL = 0,
    
    MODE_ANY_ALARM = 1,
    
    MODE_EQUAL_TRIGGER = 2,
    
    MODE_HIGHER_TRIGGER = 3,
    
    MODE_LOWER_TRIGGER = 4,
    
    MODE_UNKNOWN = 5,
  }
  
  [Guid("19E30416-7B59-4300-892B-F583A776F59F")]
  public enum XmlSensorStateT
  {
    
    STATE_NORMAL = 0,
    
    STATE_OUT_OF_RANGE = 1,
    
    STATE_ALARM_ACTIVE = 2,
    
    STATE_SENSOR_INVALID = 3,
    
    STATE_DEVICE_INVALID = 4,
    
    STATE_UNKNOWN_ = 5,
  }
  
  /// <summary>
  /// Sequential layout with Pack=4 keeps declaration order, and every field is 4 bytes (int-backed
  /// enums, int and float), so there is no padding. The record is 17 × 4 = 68 bytes: Family at
  /// offset 0, Calib at 60 and Exp at 64. Reordering, adding or widening a field shifts every later
  /// offset.
  /// </summary>
  [StructLayout(LayoutKind.Sequential, Pack=4)]
  [Guid("0BCA0962-0C9F-44B9-8CCE-07C38F181D34")]
  public struct XmlSensorT
  {
    
    public PosDamAx.XmlFamilyT Family;
    
    public int Port;
    
    public int Id;
    
    public float Value;
    
    /// <summary>
    /// This field is typed XmlSensorUnitsT, not SnmpTrapsUnitT, so its codes follow that enum's
    /// numbering.
    /// </summary>
    public PosDamAx.XmlSensorUnitsT Units;
    
    public float Min;
    
    public float Max;
    
    public float Hyst;
    
    public int Counter;
    
    public PosDamAx.XmlSensorTypeT SensType;

    public PosDamAx.XmlSensorAlarmT Alarm;

    public PosDamAx.XmlSensorStateT State;
    
    public int Time;
    
    public PosDamAx.XmlVersionT XmlVer;
    
    public PosDamAx.XmlSensorModeT Mode;
    
    public float Calib;

    public int Exp;
  }
  
  
  [Guid("FF02BA2C-1AEC-4125-9403-D948FCDA3F14")]
  public enum XmlSensorTypeT
  {
    
    TYPE_ANALOG_SENSOR_INPUT = 0,
    
    TYPE_ANALOG_SENSOR_OUTPUT = 1,
    
    TYPE_BINARY_INPUT = 2,
    
    TYPE_BINARY_INPUT_COUNTER = 3,
    
    TYPE_RELAY_OUTPUT = 4,
    
    TYPE_RTS_OUTPUT = 5,
    
    TYPE_DTR_OUTPUT = 6,
    
    TYPE_BINARY_OUTPUT = 7,
    
    TYPE_UNKNOWN = 8,
    
    TYPE_COUNTER = 9,
  }

  
  [Guid("C67DC26F-A0B6-419D-BE24-6644A08605F5")]
  public enum XmlSensorUnitsT
  {
    
    UNITS_CELSIUS = 0,
    
    UNITS_FAHRENHEIT = 1,
    
    UNITS_KELVIN = 2,
    
    UNITS_HUMIDITY = 3,
    
    UNITS_VOLTAGE = 4,
    
    UNITS_CURRENT = 5,
    
    UNITS_SWITCH = 6,
    
    UNITS_PULSES = 7,
    
    UNITS_UNKNOWN = 8,
    
    UNITS_DEWPOINT = 9,
    
    UNITS_KPASCAL = 10,
    
    UNITS_WLD = 11,
    
    UNITS_AMPER = 12,
    
    UNITS_WATT = 13,
    
    UNITS_KWATTH = 14,
    
    UNITS_WATTH = 15,
    
    UNITS_KWATT = 16,
    
    UNITS_MWATTH = 17,
    
    UNITS_JOULE = 18,
    
    UNITS_KJOULE = 19,
    
    UNITS_MJOULE = 20,
    
    UNITS_GJOULE = 21,
    
    UNITS_M3 = 22,
    
    UNITS_M3PERH = 23,
    
    UNITS_LUX = 24,
  }
  
  /// <summary>
  /// The values do not follow version order: XMLVER_100 is 4 and XMLVER_101 is 7, both above the
  /// 2.x entries, so comparing the integers does not compare versions.
  /// </summary>
  [Guid("F4AE80D7-BD06-4C09-9FBD-114AAC9416FE")]
  public enum XmlVersionT
  {
    
    XMLVER_20 = 0,
    
    XMLVER_220 = 1,
    
    XMLVER_234 = 2,
    
    XMLVER_UNKNOWN = 3,
    
    XMLVER_100 = 4,
    
    XMLVER_235 = 5,
    
    XMLVER_236 = 6,
    
    XMLVER_101 = 7,
  }
}
