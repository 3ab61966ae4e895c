namespace MyControls
{
    /// <summary>
    /// Values for MyTextBox.InputTyp, under the names the designers of the other parts use. The
    /// program checks the codes 0 (number), 1 (text) and 2 (parameter set from another control).
    /// </summary>
    public enum MyTextBoxTyp
    {
        alle = 0
    }

    public enum InputTypes
    {
        NaturalNumber = 0
    }

    public partial class MyTextBox
    {
        private string _DiplayText;
        private int _GrpIndex;
        private string _Format;
        private int _InputTyp;
        private bool _MustInput;
        private string _Linked;
        private double _MinDef;
        private double _MaxDef;
        private bool _MinDefInclude;
        private bool _MaxDefInclude;
        private string _DefaultValue;
        private int _ErrorNr;

        public enum InputTypen
        {
            Int = 0,
            Zahleneingabe_nur_Positiv = 0,
            LogikStufe = 1,
            Manuell = 2
        }

        public enum enuInputTyp
        {
            Numeric_NI = 0,
            Character = 1
        }
    }
}
