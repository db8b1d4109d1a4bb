''' <summary>
''' Groups a class name, script name and target name into one record; the parameterless constructor
''' starts each as an empty string rather than Nothing, and the hash combines all three by
''' concatenation.
''' </summary>
Public Class clsEntity
    Public ClassName As String
    Public ScriptName As String
    Public TargetName As String

    Public Sub New()
        ClassName = String.Empty
        ScriptName = String.Empty
        TargetName = String.Empty
    End Sub

    Public Sub New(ByVal className As String, ByVal scriptName As String, ByVal targetName As String)
        Me.ClassName = className
        Me.ScriptName = scriptName
        Me.TargetName = targetName
    End Sub

    Public Overrides Function GetHashCode() As Integer
        Return (Me.ClassName & Me.ScriptName & Me.TargetName).GetHashCode
    End Function
End Class
