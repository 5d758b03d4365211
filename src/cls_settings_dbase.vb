''' <summary>
''' Holds the settings for one database connection and builds a connection string of the form
''' "server=HOST;database=NAME;uid=USER;pwd=PASSWORD;". The five-argument constructor and
''' Recalculate_CONNECTION_STRING build the identical string. After any of the four source fields
''' changes, Recalculate_CONNECTION_STRING must be called, because v_CONNECTION_STRING is not
''' updated on its own.
''' </summary>
<Serializable()> _
Public Class cls_settings_dbase
	Public DBase_HOST As String = ""
	Public DBase_USER As String = ""
	Public DBase_PASSWORD As String = ""
	Public DBase_DBASE_NAME As String = ""
	Public CurrentBussinessYear As Integer = -1

	''' <summary>
	''' Read by the database methods through DB_settings. It stays empty after the parameterless
	''' constructor until Recalculate_CONNECTION_STRING runs.
	''' </summary>
	Public v_CONNECTION_STRING As String = ""

	''' <summary>
	''' -1 marks ID and Sort as not yet assigned.
	''' </summary>
	Public ID As Integer = -1
	Public Sort As Integer = -1
	Public CONNECTION_NAME As String = ""
	Public CONNECTION_DESCRIPTION As String = ""


	Public Sub New()
	End Sub
	Public Sub New(ByVal in_HostName As String, ByVal in_DBaseName As String,
								 ByVal in_UserName As String, ByVal in_Password As String,
								 ByVal BussinesYear As Integer)
		DBase_HOST = in_HostName
		DBase_DBASE_NAME = in_DBaseName
		DBase_USER = in_UserName
		DBase_PASSWORD = in_Password
		CurrentBussinessYear = BussinesYear
		v_CONNECTION_STRING = ""
		v_CONNECTION_STRING += "server="
		v_CONNECTION_STRING += DBase_HOST
		v_CONNECTION_STRING += ";database="
		v_CONNECTION_STRING += DBase_DBASE_NAME
		v_CONNECTION_STRING += ";uid="
		v_CONNECTION_STRING += DBase_USER
		v_CONNECTION_STRING += ";pwd="
		v_CONNECTION_STRING += DBase_PASSWORD
		v_CONNECTION_STRING += ";"

		ID = -1
		Sort = -1
		CONNECTION_NAME = ""
		CONNECTION_DESCRIPTION = ""
	End Sub

	Public Sub Recalculate_CONNECTION_STRING()
		' Reset first so repeated calls rebuild the string instead of appending to the old one.
		v_CONNECTION_STRING = ""
		v_CONNECTION_STRING += "server="
		v_CONNECTION_STRING += DBase_HOST
		v_CONNECTION_STRING += ";database="
		v_CONNECTION_STRING += DBase_DBASE_NAME
		v_CONNECTION_STRING += ";uid="
		v_CONNECTION_STRING += DBase_USER
		v_CONNECTION_STRING += ";pwd="
		v_CONNECTION_STRING += DBase_PASSWORD
		v_CONNECTION_STRING += ";"
	End Sub

End Class
