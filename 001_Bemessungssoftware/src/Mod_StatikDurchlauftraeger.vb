''' <summary>
''' Maps a static-system index to a six-character code string of 0s and 1s.
''' </summary>
Module Mod_StatikDurchlauftraeger
  ''' <summary>
  ''' IDs 0–15 are covered. ID mod 4 sets the first and last character, and the middle run of 1s has
  ''' ID\4 + 1 ones; any other ID returns Nothing.
  ''' </summary>
  Public Function get_StringStatischesSystem(ByVal ID As Integer) As String

    Select Case ID
      Case 0
        Return "010000"
      Case 1
        Return "110000"
      Case 2
        Return "110001"
      Case 3
        Return "010001"

      Case 4
        Return "011000"
      Case 5
        Return "111000"
      Case 6
        Return "111001"
      Case 7
        Return "011001"

      Case 8
        Return "011100"
      Case 9
        Return "111100"
      Case 10
        Return "111101"
      Case 11
        Return "011101"

      Case 12
        Return "011110"
      Case 13
        Return "111110"
      Case 14
        Return "111111"
      Case 15
        Return "011111"
    End Select

  End Function

End Module
