namespace MyControls
{
    public partial class MyTextBox : global::System.Windows.Forms.TextBox
    {
        public MyTextBox()
        {
        }
        #region properties

        public string DiplayText
        {
            get
            {
                return _DiplayText;
            }

            set
            {
                _DiplayText = value;
            }
        }

        public int GrpIndex
        {
            get
            {
                return _GrpIndex;
            }

            set
            {
                _GrpIndex = value;
            }
        }

        public string Format
        {
            get
            {
                return _Format;
            }

            set
            {
                _Format = value;
            }
        }

        public int InputTyp
        {
            get
            {
                return _InputTyp;
            }

            set
            {
                _InputTyp = value;
            }
        }

        public bool MustInput
        {
            get
            {
                return _MustInput;
            }

            set
            {
                _MustInput = value;
            }
        }

        public string Linked
        {
            get
            {
                return _Linked;
            }

            set
            {
                _Linked = value;
            }
        }

        public double MinDef
        {
            get
            {
                return _MinDef;
            }

            set
            {
                _MinDef = value;
            }
        }

        public double MaxDef
        {
            get
            {
                return _MaxDef;
            }

            set
            {
                _MaxDef = value;
            }
        }

        public bool MinDefInclude
        {
            get
            {
                return _MinDefInclude;
            }

            set
            {
                _MinDefInclude = value;
            }
        }

        public bool MaxDefInclude
        {
            get
            {
                return _MaxDefInclude;
            }

            set
            {
                _MaxDefInclude = value;
            }
        }

        public string DefaultValue
        {
            get
            {
                return _DefaultValue;
            }

            set
            {
                _DefaultValue = value;
            }
        }

        public int ErrorNr
        {
            get
            {
                return _ErrorNr;
            }

            set
            {
                _ErrorNr = value;
            }
        }
        #endregion
    }

}
