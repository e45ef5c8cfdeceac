/*
 * A loop expression that counts an index from zero up to, but not including, the item limit given
 * to the constructor, one step per iteration.
 */
using System;
using Xceed.Reporting.Paper;
using Xceed.Reporting.Paper.Render;
using Environment = Xceed.Reporting.Paper.Render.Environment;

namespace Xceed.Grid.Reporting
{
  internal class IndexForExpression : ForExpression
  {
    public IndexForExpression( int maxItems )
    {
      m_maxItems = maxItems;
    }

    public int Index
    {
      get
      {
        return m_index;
      }
      set
      {
        m_index = value;
      }
    }

    /// <summary>
    /// Only the limit is copied; the clone starts with Index 0.
    /// </summary>
    public override ForExpression Clone()
    {
      return new IndexForExpression( m_maxItems );
    }

    protected override void EvaluateInitializerCore( ElementRenderer elementRenderer,
      Environment environment )
    {
      m_index = 0;
    }

    /// <summary>
    /// With maxItems 3, the body runs for indexes 0, 1 and 2; with zero or less, it never runs.
    /// </summary>
    protected override bool EvaluateConditionCore( ElementRenderer elementRenderer,
      Environment environment )
    {
      return m_index < m_maxItems;
    }

    protected override void EvaluateIteratorCore( ElementRenderer elementRenderer,
      Environment environment )
    {
      m_index++;
    }

    private int m_index = 0;
    private int m_maxItems;
  }
}
