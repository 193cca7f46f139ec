Imports System.IO
Imports System.Text

''' <summary>
''' The deposits (Western Union and web transfers) that the transfer service sent, to be confirmed
''' back: one comma-separated line per deposit (transaction ID, GUID reference, resident ID, amount in
''' cents, date posted, comment), AES-encrypted with the key and IV given.
''' </summary>
Public Class DepositInfoExport

	''' <summary>
	''' The name of the file inside the export, written as its first line.
	''' </summary>
	Public Property FileName As String = ""

	Public Property RemoteTrans As TransactionList

	Public Function Export(ByVal KeyIV As AESKeyIVPair) As MemoryStream
		Dim Text As New StringBuilder
		Text.AppendLine(FileName)
		Dim Residents As New FinancialEntityList
		For Each Trans As Transaction In RemoteTrans
			Dim ResidentID As String = ""
			Residents.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Trans.PrimaryEntityID)
			If Residents.Count > 0 Then ResidentID = Residents.Item(0).ResidentIDString
			Text.AppendLine(String.Join(",", New String() {
				CStr(Trans.TransactionID), Quote(Trans.GUIDReference), Quote(ResidentID), CStr(Trans.WriteAmount),
				Trans.DatePosted.ToString("yyyy-MM-dd HH:mm:ss"), Quote(Trans.CommentOrig)}))
		Next
		Return New MemoryStream(Crypto.EncryptAES(Text.ToString, KeyIV.Key, KeyIV.IV))
	End Function

	Private Shared Function Quote(ByVal Value As String) As String
		Return """" & Value.Replace("""", """""") & """"
	End Function

End Class
