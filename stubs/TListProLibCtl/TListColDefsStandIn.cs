// Stand-in for a grid's column definitions (TListColDefs): the definition of each column by its
// index, made when first asked for.
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace TListProLibCtl
{
    public class TListColDefsStandIn : TListColDefs
    {
        private readonly Dictionary<int, TListColDefStandIn> colDefs = new Dictionary<int, TListColDefStandIn>();

        [IndexerName("Item")]
        public TListColDef this[object ValueName]
        {
            get
            {
                int index = Convert.ToInt32(ValueName);
                TListColDefStandIn colDef;
                if (!colDefs.TryGetValue(index, out colDef))
                {
                    colDef = new TListColDefStandIn();
                    colDefs[index] = colDef;
                }
                return colDef;
            }
        }
    }
}
