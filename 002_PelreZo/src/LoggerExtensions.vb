Imports System.Runtime.CompilerServices
Imports NLog

Public Module LoggerExtensions

    ''' <summary>
    ''' Log an information message including the name of the calling method
    ''' </summary>
    ''' <param name="logger"></param>
    ''' <param name="message"></param>
    ''' <param name="methodName">Name of the calling method. Will automatically be provided by the compiler.</param>
    ''' <param name="lineNumber">Line of the code calling this method. Will automatically be provided by the compiler.</param>
    <Extension()>
    Public Sub InfoExtended(logger As ILogger, message As String, <CallerMemberName> Optional methodName As String = Nothing, <CallerLineNumber> Optional lineNumber As Integer = 0)
        ' Produces "Caller|message", for example "Save|Done". The lineNumber argument does not
        ' appear in the output.
        Try
            logger.Info($"{methodName}|{message}")
        Catch ex As Exception
            ' The exception is not rethrown, so a failing Info call does not reach the caller
            ' unless Error also throws.
            logger.Error(ex, $"A failure occurred inside the logging extension method when trying to log from '{methodName}'")
        End Try
    End Sub

End Module
