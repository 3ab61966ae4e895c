/*
 * Static helpers for a Windows Forms program. They normalize decimal separators by testing how the
 * current culture reads "9.9", and StrToDbl parses through one of these routines. Min and Max take
 * loosely typed values through Conversion.Val. The rest convert between points, twips,
 * centimetres, millimetres, inches and pixels, pick a piece out of a delimited string, compute
 * factorials and parity, and wait while pumping UI messages. No member uses instance state, so the
 * constructor is never needed.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace AllgemeineRoutinen
{
    public class AllgemeineRoutinenClass
    {
        public AllgemeineRoutinenClass()
        {
        }

        // -----------------------------------------------------------------------
        // ********** Prüft die Zahl, sind Komma oder Punkt = Dezimaltrennzeichen
        // -----------------------------------------------------------------------
        public static string TextWithDecimalPoint(string TXT)
        {
            // The character chosen here is the one the current culture treats as the decimal
            // point, and it is replaced with '.'. Under a comma culture "3,5" becomes "3.5"; under
            // a point culture the replace is '.' for '.', so the text is unchanged.
            char Zeichen;
            // "9.9" is numeric where '.' is a group separator too (99), so, as in
            // PunktInKommaOrPunkt, it must also parse as 9.9 for '.' to be the decimal separator.
            if (Information.IsNumeric("9.9") && double.Parse("9.9") == 9.9)
            {
                Zeichen = '.';
            }
            else
            {
                Zeichen = ',';
            }
            return TXT.Replace(Zeichen.ToString(), ".");
        }

        // -----------------------------------------------------------------------
        // ********** macht aus dem Komma, einen Punkt
        // -----------------------------------------------------------------------
        public static string KommaInPunkt(string TXT)
        {
            // When "9.9" is numeric, commas become points; otherwise points become commas. Under a
            // culture that rejects "9.9", "3.5" turns into "3,5" despite the method name.
            if (Information.IsNumeric("9.9"))
            {
                return TXT.Replace(',', '.');
            }
            else
            {
                return TXT.Replace('.', ',');
            }
        }

        // -----------------------------------------------------------------------
        // ********** Gegenstück zu vorher
        // -----------------------------------------------------------------------
        public static string PunktInKomma(string TXT)
        {
            return TXT.Replace(".", ",");
        }

        // -----------------------------------------------------------------------
        // ********** macht aus dem Punkt, einen Komma
        // -----------------------------------------------------------------------
        public static string PunktInKommaOrPunkt(string TXT)
        {
            bool serverHatKomma;
            // There are three outcomes. If "9.9" is not numeric, points become commas. If it is
            // numeric but parses to something other than 9.9, for example 99 where '.' groups
            // thousands, points also become commas. Otherwise the text is returned unchanged.
            if (Information.IsNumeric("9.9"))
            {
                serverHatKomma = false;
            }
            else
            {
                serverHatKomma = true;
            }

            if (serverHatKomma == true)
            {
                return TXT.Replace('.', ',');
            }

            if (double.Parse("9.9") != 9.9)
            {
                return TXT.Replace('.', ',');
            }
            return TXT.Replace('.', '.');
        }

        // -----------------------------------------------------------------------
        // ********** gibt die Zahl in einem Double Wert wieder
        // -----------------------------------------------------------------------
        public static double StrToDbl(string CurText)
        {
            // The text is parsed with the current culture after every '.' becomes the separator
            // that culture reads as the decimal point, so "3.5" gives 3.5 under either culture.
            return double.Parse(PunktInKommaOrPunkt(CurText));
        }

        // -----------------------------------------------------------------------
        // ********** es wird die kleinste Zahl wiedergegeben
        // -----------------------------------------------------------------------
        public static double Min(params object[] x)
        {
            // Conversion.Val reads only the leading numeric part, so "3x" counts as 3 and "abc" as
            // 0. For ("5", "3x", 7) the result is 3. An empty argument list throws when indexing
            // the first element. The loop compares the first element again, which is harmless.
            double Erg = Conversion.Val(x[Information.LBound(x, 1)]);
            int i = Information.LBound(x, 1);
            int loopTo = Information.UBound(x, 1);
            for (i = Information.LBound(x, 1); i <= loopTo; i++)
            {
                if (Conversion.Val(x[i]) < Erg)
                {
                    Erg = Conversion.Val(x[i]);
                }
            }
            return Erg;
        }

        // -----------------------------------------------------------------------
        // ********** es wird die größe Zahl wiedergegeben
        // -----------------------------------------------------------------------
        public static double Max(params object[] x)
        {
            // This mirrors Min: it starts from the first value and keeps any larger Val result.
            double Erg = Conversion.Val(x[Information.LBound(x, 1)]);
            int i = Information.LBound(x, 1);
            int loopTo = Information.UBound(x, 1);
            for (i = Information.LBound(x, 1); i <= loopTo; i++)
            {
                if (Conversion.Val(x[i]) > Erg)
                {
                    Erg = Conversion.Val(x[i]);
                }
            }
            return Erg;
        }

        // -----------------------------------------------------------------------
        // *******  Umformen Punkt, Twip, Centimeter und Zoll in Ihre Masseinheiten
        // -----------------------------------------------------------------------

        public static float PointToCentimeter(float CurVal)
        {
            // There are 72 points per inch and 2.54 cm per inch, so 72 pt gives 2.54 cm.
            return (float)(CurVal * 2.54d / 72.0d);
        }

        public static float CentimeterToPoint(float CurVal)
        {
            return (float)(CurVal * 72f / 2.54d);
        }

        public static int PointToTwip(int CurVal)
        {
            // There are 20 twips per point. Because of checked, a product beyond int range throws
            // OverflowException instead of wrapping.
            return checked(CurVal * 20);
        }

        public static int TwipToPoint(int CurVal)
        {
            // Math.Round defaults to rounding halves to even. So 30 twips (1.5) gives 2, and 50
            // twips (2.5) also gives 2.
            return (int)Math.Round(CurVal / 20.0);
        }

        public static float CentimeterToTwip(float CurVal)
        {
            // 566.929133858 is 1440 twips per inch divided by 2.54 cm per inch.
            return (float)(CurVal * 566.929133858d);
        }

        public static float TwipToCentimeter(float CurVal)
        {
            return (float)(CurVal / 566.929133858d);
        }

        public static float TwipToMilimeter(float CurVal)
        {
            // 56.692913386 is the twips-per-centimetre factor divided by 10, giving twips per
            // millimetre.
            return (float)(CurVal / 56.692913386d);
        }

        public static float MilimeterToTwip(float CurVal)
        {
            return (float)(CurVal * 56.692913386d);
        }

        public static float TwipToInch(float CurVal)
        {
            return CurVal / (float)1440;
        }

        public static float InchToTwip(float CurVal)
        {
            return CurVal * 1440;
        }

        public static float CentimeterToInch(float CurVal)
        {
            return (float)(CurVal / 2.54d);
        }

        public static float InchToCentimeter(float CurVal)
        {
            return (float)(CurVal * 2.54d);
        }

        // Auflösung vom Drucker is dpi
        public static float PixelToInch(float PixVal, float Aufloesung)
        {
            // A resolution of 0 makes the float division return infinity or NaN rather than
            // throwing.
            return PixVal / Aufloesung;
        }
        //Auflösung vom Drucker is dpi
        public static float InchToPixel(float InchVal, float Aufloesung)
        {
            return InchVal * Aufloesung;
        }

        // ********************************************************
        // gibt den Text der Kette wieder
        // getrennt durch das TrennZeichen in der Nummer "Nummer"
        // ********************************************************

        public static string get_xTeilKette(string TextKette, char TrennZeichen, int Nummer)
        {
            // A limit of -1 keeps every piece. Nummer counts from 1, so "a;b;c" with ';' and 2
            // gives "b", and 4 gives "". A Nummer below 1 passes the check and makes GetValue
            // throw for the negative index.
            string[] Splitted = Strings.Split(TextKette, TrennZeichen.ToString(), -1, CompareMethod.Binary);
            if (checked(Splitted.GetUpperBound(0) + 1) < Nummer)
            {
                return "";
            }

            return Splitted.GetValue(checked(Nummer - 1)).ToString();
        }

        // *************************************
        // Mathematische Funktionen
        // *************************************
        public static double Fakultaet(int Zahl)
        {
            // Zahl of 0 or less skips the loop and returns 1; 5 gives 120. The double result
            // becomes infinity from 171 on.
            double result = 1;
            int Wert;
            for (Wert = Zahl; Wert >= 1; Wert += -1)
                result *= Wert;
            return result;
        }

        // Bei GERADER Zahl stimmt Rest immer zu Null!!!
        // Ist sie ungerade, dann Rest entspricht MOD 2
        public static bool IsZahlGerade(int Zahl)
        {
            // auf ungerade prüfen
            if (Zahl-2 * Math.Floor(Zahl / 2.0) > 0)
            {
                // Zahl minus twice the floor of half of it is 1 for odd and 0 for even, also for
                // negatives. For 7 that is 7-6=1, for -3 it is -3+4=1, and for 4 it is 0.
                return false;
            }

            return true;
        }

        // ****************************************
        // wartet in Millisekunden
        // ****************************************
        public static void Delay(long zeit)
        {
            // TickCount wraps around, and the unchecked subtraction still yields the elapsed
            // milliseconds across the wrap. DoEvents keeps the form responsive, so event handlers
            // may run during the wait. The loop always pumps at least once, even for a zero or
            // negative zeit.
            int tzeit = Environment.TickCount;
            do
                System.Windows.Forms.Application.DoEvents();
            while (unchecked(Environment.TickCount - tzeit) <= zeit);
        }
    }
}
