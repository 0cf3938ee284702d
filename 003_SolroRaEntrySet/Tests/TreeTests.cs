using System.Linq;
using SolroRa.EntrySet.Lists;
using Xunit;

// The tree as 004 fills it: nodes join first and get their key afterwards.
public class TreeTests
{
    static Node Add(NodeCollection nodes, string text, string key)
    {
        var n = new Node(text);
        nodes.Add(n);
        n.Key = key;
        return n;
    }

    [Fact]
    public void NodesUnderNodesAreFoundByKeyAndKeepTheirOrder()
    {
        var tree = new TreeView();
        Node root = Add(tree.Nodes, "Internet Explorer", "ie");
        Node work = Add(root.Nodes, "Work", "f~work");
        Node news = new Node("News");
        root.Nodes.Insert(0, news);
        news.Key = "f~news";
        Node site = Add(work.Nodes, "Site", "b~1");

        Assert.Same(site, tree.GetNodeByKey("b~1"));
        Assert.Equal(new[] { "News", "Work" }, root.Nodes.Select(n => n.Text));
        Assert.Equal(2, site.IndentLevel);

        site.Key = "b~2";
        Assert.Null(tree.GetNodeByKey("b~1"));
        Assert.Same(site, tree.GetNodeByKey("b~2"));
    }

    [Fact]
    public void MovedNodeLeavesTheFirstParent()
    {
        var tree = new TreeView();
        Node root = Add(tree.Nodes, "Internet Explorer", "ie");
        Node from = Add(root.Nodes, "From", "f~from");
        Node to = Add(root.Nodes, "To", "f~to");
        Node site = Add(from.Nodes, "Site", "b~1");

        site.MoveTo(to);
        Assert.Empty(from.Nodes);
        Assert.Same(to, site.Parent);
        Assert.Same(site, tree.GetNodeByKey("b~1"));

        tree.Nodes.Remove(from);
        Assert.Null(tree.GetNodeByKey("f~from"));
        Assert.Equal(new[] { to }, root.Nodes.ToArray());
    }

    [Fact]
    public void SelectedNodeFollowsTheSelection()
    {
        var tree = new TreeView();
        Node root = Add(tree.Nodes, "Internet Explorer", "ie");
        Node a = Add(root.Nodes, "A", "b~a");
        Node b = Add(root.Nodes, "B", "b~b");

        tree.SelectedNode = a;
        b.IsSelected = true;
        Assert.Same(b, tree.SelectedNode);
        Assert.False(a.IsSelected);

        b.Remove();
        Assert.Null(tree.SelectedNode);
    }
}
