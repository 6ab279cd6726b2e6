namespace Manager
{
    /// <summary>
    /// Where the menu designer's up and down buttons move an item.
    /// </summary>
    public enum Direction
    {
        Up,
        Down
    }
}
