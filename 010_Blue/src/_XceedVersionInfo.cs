/// <summary>
/// Holds compile-time version and public-key constants, partly built from values in
/// _XceedVersionInfoCommon.
/// </summary>
internal class _XceedVersionInfo
{
  #region PUBLIC CONSTANTS
  public const string BaseVersion = "1.0";
  /// <summary>
  /// This is concatenated at compile time, so Build must also be a constant string.
  /// </summary>
  public const string Version =  BaseVersion + _XceedVersionInfoCommon.Build;
  public const string FrameworkVersion = "1.0.5000.0";
  public const string PublicKey = _XceedVersionInfoCommon.PublicKey;
  #endregion
}
