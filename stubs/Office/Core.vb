' Stand-in for Microsoft.Office.Core (the Office type library): only the values that ppt2 reads.
Namespace Global.Microsoft.Office.Core

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
    End Enum

    Public Enum MsoShapeType
        msoShapeTypeMixed = -2
        msoAutoShape = 1
        msoChart = 3
        msoGroup = 6
        msoEmbeddedOLEObject = 7
        msoPicture = 13
        msoPlaceholder = 14
        msoTextEffect = 15
        msoTextBox = 17
        msoTable = 19
        msoDiagram = 21
        msoSmartArt = 24
    End Enum

    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeNotPrimitive = 138
    End Enum

End Namespace
