// Stand-in for the host core's limit (CLimit): a key and unit with a high and a low side, each
// with a value, an argument and an operand. A side's limit is its value, or, given a preset,
// its operand worked out with X = the preset and Y = the argument ("X+(X*Y%)", "x+y", "y"); a
// side without an operand of its own uses the other side's. TestValue passes a value that lies
// within the defined sides.
using System;
using System.Data;
using System.Globalization;
using System.Reflection;
using AnsurTypeLib;

namespace ansurCore
{
    public class CLimitStandIn : CLimit
    {
        private string key;
        private string unit;
        private ELimitType limitType;
        private float[] values = new float[2];
        private float[] arguments = new float[2];
        private bool[] defined = new bool[2];
        private string[] operands = new string[2];

        public string get_Key() { return key; }
        public string get_Unit() { return unit; }
        public void set_Unit(ref string value) { unit = value; }
        public ELimitType get_LimitType() { return limitType; }
        public void set_LimitType(ELimitType value) { limitType = value; }
        public float get_value(ELimitValueType elvHiLo) { return values[(int)elvHiLo]; }
        public void set_value(ELimitValueType elvHiLo, float value) { values[(int)elvHiLo] = value; defined[(int)elvHiLo] = true; }
        public bool get_Defined(ELimitValueType evtHiLo) { return defined[(int)evtHiLo]; }
        public void set_Defined(ELimitValueType evtHiLo, bool value) { defined[(int)evtHiLo] = value; }
        public float get_Argument(ELimitValueType evtHiLo) { return arguments[(int)evtHiLo]; }
        public void set_Argument(ELimitValueType evtHiLo, float value) { arguments[(int)evtHiLo] = value; defined[(int)evtHiLo] = true; }
        public string get_Operand(ELimitValueType evtHiLo) { return operands[(int)evtHiLo]; }
        public void set_Operand(ELimitValueType evtHiLo, ref string value) { operands[(int)evtHiLo] = value; }

        public void Initialize(ref string sKey, ref string sUnit, ref string sHiValue, ref string sLoValue)
        {
            key = sKey;
            unit = sUnit;
            InitializeSide(0, sHiValue);
            InitializeSide(1, sLoValue);
        }

        private void InitializeSide(int side, string text)
        {
            float value;
            if (float.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out value)) set_value((ELimitValueType)side, value);
        }

        public ILimit Clone()
        {
            CLimitStandIn clone = (CLimitStandIn)MemberwiseClone();
            clone.values = (float[])values.Clone();
            clone.arguments = (float[])arguments.Clone();
            clone.defined = (bool[])defined.Clone();
            clone.operands = (string[])operands.Clone();
            return clone;
        }

        public void Load(IXmlElement ixeIn, IProgress iprLog)
        {
            key = ixeIn.getAttribute("Key");
            unit = ixeIn.getAttribute("Unit");
            limitType = (ELimitType)int.Parse(ixeIn.getAttribute("Type"), CultureInfo.InvariantCulture);
            for (int i = 0; i < ixeIn.childNodes.length; i++)
            {
                IXmlElement ixeSide = (IXmlElement)ixeIn.childNodes.item(i);
                int side = ixeSide.tagName == "High" ? 0 : 1;
                defined[side] = ixeSide.getAttribute("Defined") == "1";
                values[side] = float.Parse(ixeSide.getAttribute("Value"), CultureInfo.InvariantCulture);
                arguments[side] = float.Parse(ixeSide.getAttribute("Argument"), CultureInfo.InvariantCulture);
                operands[side] = ixeSide.getAttribute("Operand");
                if (operands[side] == "") operands[side] = null;
            }
        }

        public IXmlElement Save(IXmlDocument ixdOwner)
        {
            IXmlElement ixeOut = ixdOwner.createElement("Limit");
            ixeOut.setAttribute("Key", key);
            ixeOut.setAttribute("Unit", unit ?? "");
            ixeOut.setAttribute("Type", ((int)limitType).ToString(CultureInfo.InvariantCulture));
            for (int side = 0; side < 2; side++)
            {
                IXmlElement ixeSide = ixdOwner.createElement(side == 0 ? "High" : "Low");
                ixeSide.setAttribute("Defined", defined[side] ? "1" : "0");
                ixeSide.setAttribute("Value", values[side].ToString("R", CultureInfo.InvariantCulture));
                ixeSide.setAttribute("Argument", arguments[side].ToString("R", CultureInfo.InvariantCulture));
                ixeSide.setAttribute("Operand", operands[side] ?? "");
                ixeOut.appendChild(ixeSide);
            }
            return ixeOut;
        }

        public EResultStatus TestValue(float rValue, object vPresetValue)
        {
            float? upper = null, lower = null;
            if (defined[0]) upper = LimitValue(0, vPresetValue);
            if (defined[1]) lower = LimitValue(1, vPresetValue);
            if (upper == null && lower == null) return EResultStatus.eRNone;
            if (upper != null && lower != null && upper < lower)
            {
                float? swap = upper;
                upper = lower;
                lower = swap;
            }
            bool passed = (upper == null || rValue <= upper) && (lower == null || rValue >= lower);
            return passed ? EResultStatus.eRPassed : EResultStatus.eRFailed;
        }

        private float LimitValue(int side, object vPresetValue)
        {
            string operand = operands[side] ?? operands[1 - side];
            if (string.IsNullOrEmpty(operand) || vPresetValue == null || vPresetValue is Missing) return values[side];
            string expression = operand.ToUpperInvariant()
                .Replace("%", "/100")
                .Replace("X", "(" + Convert.ToDouble(vPresetValue, CultureInfo.InvariantCulture).ToString("R", CultureInfo.InvariantCulture) + ")")
                .Replace("Y", "(" + ((double)arguments[side]).ToString("R", CultureInfo.InvariantCulture) + ")");
            return Convert.ToSingle(new DataTable().Compute(expression, ""), CultureInfo.InvariantCulture);
        }
    }
}
