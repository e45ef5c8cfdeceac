/*
 * Holds PDF export options: an encryption password, where an empty string means no encryption
 * password is set, and a compression switch that records whether a caller chose it explicitly.
 */
using System;
using System.Windows.Forms;

namespace Xceed.Grid.Reporting
{
  public class PdfExportSettings : ExportSettings
  {
    public PdfExportSettings()
    {
    }

    public string EncryptionPassword
    {
      get
      {
        return m_encryptionPassword;
      }
      set
      {
        if( m_encryptionPassword == null )
          throw new ArgumentNullException( "EncryptionPassword" );

        m_encryptionPassword = value;
      }
    }

    /// <summary>
    /// Only the length is checked, so any non-empty password, even whitespace, counts as defined.
    /// </summary>
    public bool IsEncryptionPasswordDefined
    {
      get
      {
        return m_encryptionPassword.Length > 0;
      }
    }

    public void ResetEncryptionPassword()
    {
      m_encryptionPassword = string.Empty;
    } 
    
    /// <summary>
    /// Any assignment, even of false, marks compression as defined; ResetUseCompression clears both
    /// the value and the flag.
    /// </summary>
    public bool UseCompression
    {
      get
      {
        return m_useCompression;
      }
      set
      {
        m_useCompression = value;
        m_isUseCompressionDefined = true;
      }
    }

    public bool IsUseCompressionDefined
    {
      get
      {
        return m_isUseCompressionDefined;
      }
    }

    public void ResetUseCompression()
    {
      m_useCompression = false;
      m_isUseCompressionDefined = false;
    }

    private bool m_useCompression = false;
    private bool m_isUseCompressionDefined = false;
    private string m_encryptionPassword = string.Empty;
  }
}
