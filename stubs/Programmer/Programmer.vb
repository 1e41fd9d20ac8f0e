' Stand-in for programmer.exe, the maker's own firmware programming tool, which CalibrationForm
' starts from its own folder after Go_Boot on the 35001 family. That tool is not rebuilt: this
' stand-in only says what it is and ends. The Program form programs the other models.

Module Programmer

    Sub Main()
        Console.WriteLine("programmer.exe stand-in: the maker's firmware programming tool is not part of this build.")
    End Sub

End Module
