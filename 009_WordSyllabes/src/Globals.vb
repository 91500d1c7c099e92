' What the add-in runtime's generated code gives the add-in: the add-in that Word loaded.
Friend Class Globals
    Friend Shared ThisAddIn As ThisAddIn
End Class
