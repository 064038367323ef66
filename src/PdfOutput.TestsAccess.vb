' The PDF builders (Pdfpages, NewPDFReport) are Friend modules; the test project reaches them.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("PerfectAgentPlus.Tests")>
