' Stand-in for the outside library "fileWork" (file format tags), written from its callers in 002_ECGPro.
Namespace fileWork.tagging
    Public Enum fileFormat
        binary = 0
        file_format_binario = 0
    End Enum
End Namespace
