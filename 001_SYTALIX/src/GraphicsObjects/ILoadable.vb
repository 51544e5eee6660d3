Namespace GraphicsObjects
''' <summary>
''' An object carrying one load per load case.
''' </summary>
Public Interface ILoadable
    Property Loads As LoadsList
End Interface
End Namespace
