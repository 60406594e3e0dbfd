namespace CALSANEX.XIA.Common.Windows.UI
{
    /// <summary>
    /// The images of ActionPoint; each name is the key of its image in the ActionPointImages list.
    /// </summary>
    public enum ActionPointImageType
    {
        Help,
        Arrow,
        Collapse,
        Expand,
        Copy
    }

    /// <summary>
    /// The image of the client's ActionPoint.
    /// </summary>
    public enum ActionPointImage
    {
        ActionPoint = 0,
        HelpImage = 1
    }
}
