/// <summary>
/// One update step run by AfterUpdate after an install: steps run in ascending Version order, each against the
/// installed settings file whose path Run receives.
/// </summary>
public interface IUpdate
{
    int Version();
    void Run(string path);
}
