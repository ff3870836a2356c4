' Declares string properties for name, address and contact fields plus a Boolean-returning MyData
' function.
Namespace CommClasses
Public Interface IPersonals
    Property Fname() As String
    Property Mname() As String
    Property Lname() As String
    Property Address() As String
    Property EAdd() As String
    Property MobNo() As String
    Property TelNo() As String
    Function MyData() As Boolean
End Interface
End Namespace
