' The viewer reads its constants and strings from packed resources, whose data is not part of
' these sources. No decoder and no values are written in their place: every member throws
' NotSupportedException, so ChildForm_Read cannot be constructed in this build.

Namespace Global.Resources

    Public Module PackedResourceReader

        Private Function Missing() As NotSupportedException
            Return New NotSupportedException("The packed resources are not part of these sources.")
        End Function

        Public Function ReadInt32(offset As Integer) As Integer
            Throw Missing()
        End Function

        Public Function ReadSingle(offset As Integer) As Single
            Throw Missing()
        End Function

        Public Function ReadDouble(offset As Integer) As Double
            Throw Missing()
        End Function

        Public Sub CopyPrefixedBlock(target As UShort(), offset As Integer)
            Throw Missing()
        End Sub

    End Module

    Public Module StringResourceReader

        Public Function ReadString(offset As Integer) As String
            Throw New NotSupportedException("The packed string resources are not part of these sources.")
        End Function

    End Module

End Namespace
