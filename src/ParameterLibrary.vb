' Shares program-wide fields: two DataStorage references, a CAN_Obj linked list and an object
' array, none initialized here.
Partial Module ParameterLibrary
    Public Conv As DataStorage
    Public list As LinkedList(Of CAN_Obj)
    Public Data_Conv As DataStorage
    Public CAN_OBJECTS() As Object
End Module
