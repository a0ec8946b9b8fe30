''' <summary>
''' Keeps an in-memory list of work-report history entries, each with an SBS side and an HQS side,
''' and moves it to and from JSON. TRHManager owns the list and a running sequence counter. FromJson
''' loads a saved list and sets the counter to the highest seq found. AddHistory stamps new entries
''' from that counter, and the two Merge methods fold in the other side's JSON by history_id.
''' GetHistories and GetLatestHQSHistory sort the shared list in place by descending seq, so reading
''' changes its order. Load before adding or merging, because FromJson replaces the list and resets
''' the counter.
''' </summary>
Module mdlTRHistory

    ''' <summary>
    ''' The snake-case strategy leaves these already snake_case property names unchanged. Only
    ''' ToJson passes these settings; the deserializing calls use Newtonsoft defaults.
    ''' </summary>
    Private resolver = New Newtonsoft.Json.Serialization.DefaultContractResolver() With {
        .NamingStrategy = New Newtonsoft.Json.Serialization.SnakeCaseNamingStrategy()
    }
    Private settings = New Newtonsoft.Json.JsonSerializerSettings() With {
        .ContractResolver = resolver
    }

    ''' <summary>
    ''' Values run 0 to 7, numbered implicitly from SBS_INPUT, with the SBS columns before the HQS
    ''' columns.
    ''' </summary>
    Public Enum clmTR_H As Integer
        SBS_INPUT = 0
        SBS_WORK
        SBS_COMMENT
        SBS_ATTACH
        HQS_INPUT
        HQS_DUE
        HQS_COMMENT
        HQS_ATTACH
    End Enum

    '作業報告画面での列名 (clmTR_H と同じ列)
    Public Enum EnumTRHistory As Integer
        ''' <summary>
        ''' Each member takes its value from clmTR_H, so reordering clmTR_H also moves these.
        ''' </summary>
        SBS_INPUTDATE = clmTR_H.SBS_INPUT
        SBS_WORKDATE = clmTR_H.SBS_WORK
        SBS_COMMENT = clmTR_H.SBS_COMMENT
        SBS_ATTACHMENT = clmTR_H.SBS_ATTACH
        HQS_INPUTDATE = clmTR_H.HQS_INPUT
        HQS_NEXTDUEDATE = clmTR_H.HQS_DUE
        HQS_COMMENT = clmTR_H.HQS_COMMENT
        HQS_ATTACHMENT = clmTR_H.HQS_ATTACH
    End Enum

    ''' <summary>
    ''' Dates are held as strings. The merge methods treat an empty or Nothing field as not yet
    ''' filled, because VB string comparison treats Nothing as equal to "".
    ''' </summary>
    Public Class TRHistory
        Public Property history_id As String
        Public Property seq As Integer
        Public Property sbs_comment As String
        Public Property sbs_input_date As String
        Public Property sbs_work_date As String
        Public Property sbs_attachments As List(Of String)
        Public Property hqs_comment As String
        Public Property hqs_input_date As String
        Public Property hqs_next_due_date As String
        Public Property hqs_attachments As List(Of String)
    End Class

    Public Class TRHManager
        ''' <summary>
        ''' Readers null-check this because FromJson assigns whatever deserialization returns.
        ''' </summary>
        Private histories As List(Of TRHistory) = Nothing
        ''' <summary>
        ''' Holds the highest seq handed out or seen. AddHistory increments it before stamping, so
        ''' after an empty load the first new entry gets 1.
        ''' </summary>
        Private current_seq As Integer = 0

        ''' <summary>
        ''' Set by AddHistory and never cleared in this class.
        ''' </summary>
        Public Property IsNewEntry As Boolean = False

        Public Sub New()
            histories = New List(Of TRHistory)
        End Sub

        ''' <summary>
        ''' Nothing returns False without using up a seq. With the counter at 4, the entry gets seq
        ''' 5 and is inserted at index 0, so the list stays newest first even without sorting.
        ''' </summary>
        Public Function AddHistory(aHistory As TRHistory) As Boolean
            If IsNothing(aHistory) Then Return False

            current_seq += 1

            aHistory.seq = current_seq

            histories.Insert(0, aHistory)

            IsNewEntry = True

            Return True

        End Function

        '保存用Json
        Public Function ToJson() As String
            ' Returns "" only when the list is Nothing; an empty list serializes as "[]".
            If Not IsNothing(histories) Then
                Dim result = Newtonsoft.Json.JsonConvert.SerializeObject(histories, settings)
                Return result
            Else
                Return ""
            End If
        End Function

        Public Sub FromJson(aJson As String)

            ' Reset first so a previously loaded seq cannot carry over. Empty input leaves an
            ' empty list and a counter of 0.
            current_seq = 0

            If Not String.IsNullOrEmpty(aJson) Then
                histories = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TRHistory))(aJson)

                '最新の連番設定(SeqをKeyに、SeqでソートしてからHistoryを処理するため)
                For Each item In histories
                    ' Saved seqs 2, 7 and 5 set the counter to 7, so the next AddHistory gives 8.
                    If item.seq > current_seq Then current_seq = item.seq
                Next
            Else
                histories = New List(Of TRHistory)
            End If

        End Sub

        ''' <summary>
        ''' Picks the latest date by value, not the newest entry, and returns "" when no entry has a
        ''' next due date. Both sides are parsed with convDateByFormat in yyyy/MM/dd form.
        ''' </summary>
        Public Function GetLatestNextDueDate() As String

            Dim due_date = ""

            If Not IsNothing(histories) Then
                For Each item In histories
                    If item.hqs_next_due_date <> "" Then

                        If due_date <> "" Then
                            ' Strict less-than keeps the first of two equal dates.
                            If convDateByFormat(due_date, "yyyy/MM/dd") < convDateByFormat(item.hqs_next_due_date, "yyyy/MM/dd") Then
                                due_date = item.hqs_next_due_date
                            End If
                        Else
                            due_date = item.hqs_next_due_date
                        End If

                    End If
                Next
            End If

            Return due_date

        End Function

        ''' <summary>
        ''' HQS関連の情報が格納された履歴を返す
        ''' </summary>
        ''' <returns></returns>
        Public Function GetLatestHQSHistory() As TRHistory
            Dim result As TRHistory = Nothing
            If Not IsNothing(histories) Then
                ' Sorts the shared list, then takes the highest-seq entry that has either HQS
                ' date. Entries with only an HQS comment or attachments are skipped. Returns
                ' Nothing when no entry qualifies.
                histories.Sort(AddressOf CompareBySqq)
                For Each item In histories
                    If (item.hqs_input_date = "" And item.hqs_next_due_date = "") Then Continue For
                    result = item
                    Exit For
                Next
            End If
            Return result
        End Function

        ''' <summary>
        ''' 履歴情報を全て返す(降順)
        ''' </summary>
        ''' <returns></returns>
        Public Function GetHistories() As List(Of TRHistory)

            '降順にソート
            If Not IsNothing(histories) Then histories.Sort(AddressOf CompareBySqq)

            ' Returns the internal list itself, so changes made by the caller alter this manager's
            ' state.
            Return histories

        End Function

        Public Function GetHistory(aHistoryID As String) As TRHistory
            If IsNothing(histories) Then Return Nothing

            For Each item In histories
                ' Returns the first match, so a later entry with the same id is never reached.
                If aHistoryID = item.history_id Then
                    Return item
                End If
            Next

            Return Nothing

        End Function

        Public Function SetHistory(aHistory As TRHistory) As Boolean
            Dim cnt As Integer
            If IsNothing(aHistory) Then Return False

            cnt = histories.Count

            ' On an empty list, the entry is added as new and gets a fresh seq, whatever its
            ' history_id.
            If cnt = 0 Then
                Return AddHistory(aHistory)
            End If

            For ix = 0 To cnt - 1
                ' Copies all eight data fields but keeps the stored seq and history_id. The
                ' attachment lists are assigned by reference. A non-empty list with no matching id
                ' returns False and adds nothing.
                If histories.Item(ix).history_id = aHistory.history_id Then

                    histories.Item(ix).sbs_input_date = aHistory.sbs_input_date
                    histories.Item(ix).sbs_work_date = aHistory.sbs_work_date
                    histories.Item(ix).sbs_comment = aHistory.sbs_comment
                    histories.Item(ix).sbs_attachments = aHistory.sbs_attachments

                    histories.Item(ix).hqs_input_date = aHistory.hqs_input_date
                    histories.Item(ix).hqs_next_due_date = aHistory.hqs_next_due_date
                    histories.Item(ix).hqs_comment = aHistory.hqs_comment
                    histories.Item(ix).hqs_attachments = aHistory.hqs_attachments

                    Return True
                End If
            Next

            Return False

        End Function

        Public Function GetHistoryCount() As Integer
            If IsNothing(histories) Then
                Return 0
            Else
                Return histories.Count
            End If
        End Function

        ''' <summary>
        ''' Local values win: only empty HQS fields of a matching entry are filled, and the incoming
        ''' SBS fields of a match are ignored. Unmatched entries are appended at the end with their
        ''' own seq, so order is restored only by a later sort.
        ''' </summary>
        Public Sub MergeFromHQS(aJson As String)

            If Not String.IsNullOrEmpty(aJson) Then
                Dim hqsHistories = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TRHistory))(aJson)

                If Not IsNothing(hqsHistories) Then
                    For Each hqsHistory In hqsHistories

                        Dim sbsHistory = GetHistory(hqsHistory.history_id)

                        If Not IsNothing(sbsHistory) Then
                            If sbsHistory.hqs_input_date = "" Then sbsHistory.hqs_input_date = hqsHistory.hqs_input_date
                            If sbsHistory.hqs_next_due_date = "" Then sbsHistory.hqs_next_due_date = hqsHistory.hqs_next_due_date
                            If sbsHistory.hqs_comment = "" Then sbsHistory.hqs_comment = hqsHistory.hqs_comment
                            If IsNothing(sbsHistory.hqs_attachments) OrElse sbsHistory.hqs_attachments.Count = 0 Then sbsHistory.hqs_attachments = hqsHistory.hqs_attachments
                        Else
                            '見つからない
                            histories.Add(hqsHistory)
                            ' Raising the counter keeps later AddHistory seqs above every merged
                            ' one.
                            If hqsHistory.seq > current_seq Then current_seq = hqsHistory.seq
                        End If

                    Next
                End If

            End If


        End Sub

        ''' <summary>
        ''' Mirror of MergeFromHQS: fills only the empty SBS fields of a matching entry and appends
        ''' unmatched entries, raising the counter the same way.
        ''' </summary>
        Public Sub MergeFromSBS(aJson As String)

            If Not String.IsNullOrEmpty(aJson) Then
                Dim sbsHistoriest = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of TRHistory))(aJson)

                If Not IsNothing(sbsHistoriest) Then
                    For Each sbsHistory In sbsHistoriest

                        Dim hqsHistory = GetHistory(sbsHistory.history_id)

                        If Not IsNothing(hqsHistory) Then
                            If hqsHistory.sbs_input_date = "" Then hqsHistory.sbs_input_date = sbsHistory.sbs_input_date
                            If hqsHistory.sbs_work_date = "" Then hqsHistory.sbs_work_date = sbsHistory.sbs_work_date
                            If hqsHistory.sbs_comment = "" Then hqsHistory.sbs_comment = sbsHistory.sbs_comment
                            If IsNothing(hqsHistory.sbs_attachments) OrElse hqsHistory.sbs_attachments.Count = 0 Then hqsHistory.sbs_attachments = sbsHistory.sbs_attachments
                        Else
                            '見つからない
                            histories.Add(sbsHistory)
                            If sbsHistory.seq > current_seq Then current_seq = sbsHistory.seq
                        End If

                    Next
                End If

            End If


        End Sub


        ''' <summary>
        ''' Gives descending order. For a.seq 3 and b.seq 5 the result is 2, which is positive, so a
        ''' sorts after b.
        ''' </summary>
        Private Function CompareBySqq(a As TRHistory, b As TRHistory) As Integer
            Return b.seq - a.seq
        End Function

    End Class

End Module
