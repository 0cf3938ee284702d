''' <summary>
''' Holds a second set of nine read-only images, continuing the ordinal names used in
''' GraphicsImages. Each one is taken once from a LocalizedStrings bitmap resource accessor when the
''' module initializes, and every caller receives that same shared Image instance.
''' </summary>
Public Module SecondaryImages
    Public ReadOnly TenthImage As Image = LocalizedStrings.GetBitmapResource104()
    Public ReadOnly EleventhImage As Image = LocalizedStrings.GetBitmapResource74()
    Public ReadOnly TwelfthImage As Image = LocalizedStrings.GetBitmapResource141()
    Public ReadOnly ThirteenthImage As Image = LocalizedStrings.GetBitmapResource54()
    Public ReadOnly FourteenthImage As Image = LocalizedStrings.GetBitmapResource107()
    Public ReadOnly FifteenthImage As Image = LocalizedStrings.GetBitmapResource110()
    Public ReadOnly SixteenthImage As Image = LocalizedStrings.GetBitmapResource109()
    Public ReadOnly SeventeenthImage As Image = LocalizedStrings.GetBitmapResource111()
    Public ReadOnly EighteenthImage As Image = LocalizedStrings.GetBitmapResource108()
End Module
