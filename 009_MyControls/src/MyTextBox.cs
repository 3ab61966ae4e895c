namespace MyControls
{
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
    }
}
