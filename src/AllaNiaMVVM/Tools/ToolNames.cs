namespace AllaNia.Tools
{
    /// <summary>
    /// Names of the drawing tools for ToolContext.SetTool.
    /// </summary>
    public static class ToolNames
    {
        public const string None = "None";
        public const string Pen = "Pen";
    }
}
