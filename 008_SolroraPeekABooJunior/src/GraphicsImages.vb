''' <summary>
''' Exposes nine read-only images. Each is fetched once from a bitmap resource accessor on
''' LocalizedStrings when the module's shared fields are initialized, so every caller shares the
''' same Image instance instead of reloading it.
''' </summary>
Public Module GraphicsImages
    Public ReadOnly FirstImage As Image = LocalizedStrings.GetBitmapResource117()
    Public ReadOnly SecondImage As Image = LocalizedStrings.GetBitmapResource116()
    Public ReadOnly ThirdImage As Image = LocalizedStrings.GetBitmapResource123()
    Public ReadOnly FourthImage As Image = LocalizedStrings.GetBitmapResource115()
    Public ReadOnly FifthImage As Image = LocalizedStrings.GetBitmapResource118()
    Public ReadOnly SixthImage As Image = LocalizedStrings.GetBitmapResource121()
    Public ReadOnly SeventhImage As Image = LocalizedStrings.GetBitmapResource120()
    Public ReadOnly EighthImage As Image = LocalizedStrings.GetBitmapResource122()
    Public ReadOnly NinthImage As Image = LocalizedStrings.GetBitmapResource119()
End Module
