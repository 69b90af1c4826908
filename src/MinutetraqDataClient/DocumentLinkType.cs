namespace MinutetraqDataClient
{
    /// <summary>
    /// The kinds of document a citizen link opens (the Type of /Citizens/FileOpen.aspx), numbered
    /// as the data file types the server keeps them under.
    /// </summary>
    public enum DocumentLinkType
    {
        Agenda = M2Common.DataFileType.Agenda,
    }
}
