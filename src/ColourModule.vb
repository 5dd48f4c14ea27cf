''' <summary>
''' Background and text colour pairs for each player or display state, held as module-level fields
''' so every form reads the same values; dark backgrounds pair with white text and light ones with
''' black.
''' </summary>
Module ColourModule
  ''' <summary>
  ''' SelectColour has no matching text colour field.
  ''' </summary>
  Public SelectColour As Color = Color.LightPink
  Public AlertColour As Color = Color.Red
  Public AlertForeColour As Color = Color.White
  Public WarningColour As Color = Color.Yellow
  Public WarningForeColour As Color = Color.Black
  Public ReadyToGoColour As Color = Color.LawnGreen
  Public ReadyToGoForeColour As Color = Color.Black
  Public SwitchColour As Color = Color.Pink
  Public SwitchForeColour As Color = Color.Black
  Public FieldColour As Color = Color.AliceBlue
  Public FieldForeColour As Color = Color.Black
  Public BenchColour As Color = Color.SkyBlue
  Public BenchForeColour As Color = Color.Black
  Public SubstituteColour As Color = Color.LightGreen
  Public SubstituteForeColour As Color = Color.Black
  Public SubstitutedColour As Color = Color.FromArgb(210, 30, 30)
  Public SubstitutedForeColour As Color = Color.White
  ''' <summary>
  ''' Assessing uses the same pair as Warning, so the two states look alike on screen.
  ''' </summary>
  Public AssessingColour As Color = Color.Yellow
  Public AssessingForeColour As Color = Color.Black
  Public InjuryColour As Color = Color.FromArgb(100, 30, 30)
  Public InjuryForeColour As Color = Color.White
  Public IcedColour As Color = Color.MidnightBlue
  Public IcedForeColour As Color = Color.White
  Public StatSortColumnBackColour As Color = Color.LightBlue
  Public StatSortColumnForeColour As Color = Color.Black
  Public RotationCallBackColour As Color = Color.Orange
  Public RotationCallForeColour As Color = Color.Black
End Module
