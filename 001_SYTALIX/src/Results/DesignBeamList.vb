' Bindable list of DesignBeam items that can be serialized as a single object.
Namespace Results
<Serializable()> _
Public Class DesignBeamList
    Inherits System.ComponentModel.BindingList(Of DesignBeam)
End Class
End Namespace
