''' <summary>
''' Shared statics: the numbering the calculation modules branch on and the internal forces of a
''' single-span beam.
''' </summary>
Module Mod_Statik

    ''' <summary>
    ''' Design situation codes of the load-case combination (column 0 of KombinationsBeiwert).
    ''' </summary>
    Public Enum kombinationsNummer
        Lastkombination_1 = 1
        Auslenkung_1 = 10
        Auslenkung_2 = 11
        Auslenkung_3_quasi_staendig = 12
        Schwingung = 13
    End Enum

    ''' <summary>
    ''' Member end conditions of the stiffness method (StatikVVStab.Grundstabtyp).
    ''' </summary>
    Public Enum enmGrundstabtyp
        FACHWERKSTAB = 0
        pendel_NEIGUNG = 1
        StabBeidseitigEingespannt = 2
        STAB_BeidseitigEingespnnt_NEIGUNG = 3
    End Enum

    ''' <summary>
    ''' Roof forms, column Dachform of the norm table Tab_DIN1055_cp.
    ''' </summary>
    Public Enum Tab_DIN1055T4_cp_DachformenID
        SattelDach = 0
        VollWalm = 1
    End Enum

    Public Enum eOrtBefestigungsmittel
        MELLENIA
        SOLLAVO
        TORDETRO
        GALDETRA
    End Enum

    ''' <summary>
    ''' Maker of the fasteners named in the Modul01 output: the edition's own.
    ''' </summary>
    Public OrtBefestigungsmittel As eOrtBefestigungsmittel = eOrtBefestigungsmittel.MELLENIA

    Public Enum CalcMethoden
        DirektEingabe
    End Enum

    ''' <summary>
    ''' Internal forces of a single-span beam of span L under the uniform load q, for member 1 at the
    ''' points i·L/n, i = 0..n, n = UBound(SG, 2). f_Stab and w_Stab are deflection and slope times the
    ''' bending stiffness EI (downward positive); the callers divide by their EI.
    ''' </summary>
    Public Sub SchnittgroessenEinfeldbalkenAusGleichstreckenlast(ByVal q As Single, ByVal L As Single, ByRef SG(,) As StatikVVStabSchnittgroessen)
        Dim n As Integer = UBound(SG, 2)
        Dim x As Double
        For i As Integer = 0 To n
            x = L * i / n
            SG(1, i).N_Stab = 0
            SG(1, i).Q_Stab = q * (L / 2 - x)
            SG(1, i).M_Stab = q * x * (L - x) / 2
            SG(1, i).w_Stab = q * (L ^ 3 - 6 * L * x ^ 2 + 4 * x ^ 3) / 24
            SG(1, i).f_Stab = q * x * (L ^ 3 - 2 * L * x ^ 2 + x ^ 3) / 24
        Next
    End Sub

End Module
