Imports Engine

Partial Public Class PressureTransducerClass
    Inherits ConfiguratorProject

    ''' <summary>
    ''' WithEvents makes Handles clauses on these fields follow whatever object is assigned, so
    ''' reassigning one rewires its event handlers.
    ''' </summary>
    Public WithEvents xDescription As TextField
    Public WithEvents xDescriptionControl As XMultilineTextBox
    Public WithEvents xSupplier As TextField
    Public WithEvents xSupplierControl As XTextBox
    Public WithEvents IsCustom As BooleanField
    Public WithEvents IsCustomControl As XCheckBox

End Class
