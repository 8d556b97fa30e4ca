''' <summary>WebClient のダウンロード時に付けるヘッダー</summary>
Module WebCtl

    ''' <summary>
    ''' Name and value pairs that the data import click handler adds to its WebClient before it
    ''' reads the list file.
    ''' </summary>
    Public Const WEBCTL_CLIENT_USER_AGENT_HEADERS_NAME As String = "User-Agent"
    Public Const WEBCTL_CLIENT_USER_AGENT_HEADERS_VALUE As String = "Mozilla/5.0 (Windows NT 10.0; Win64; x64)"
    Public Const WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_NAME As String = "Content-Type"
    Public Const WEBCTL_CLIENT_CONTENT_TYPE_HEADERS_VALUE As String = "application/x-www-form-urlencoded"

End Module
