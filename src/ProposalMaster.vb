''' <summary>
''' Masters / Proposal Master. No proposal table or proposal page is in this source, so the page only says so.
''' </summary>
Public Class ProposalMaster

End Class
