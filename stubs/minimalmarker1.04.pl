#!/usr/bin/perl
# Stand-in for the marker script minimalmarker1.04.pl, which can't be had here. It takes the
# command line that the program's Peal.bat gives it: -i<input CSV> -o<output file> and any other
# option, which it accepts and lists in its output without acting on it. The CSV's first row is a
# label and one name per marker; each later row an item's name and its value for each marker.
# It writes the smallest set of markers it finds that tells every item apart (greedy: each time
# the marker that separates the most pairs of items still alike), then the items that no marker
# tells apart.
use strict;
use warnings;

my ($in, $out, @options);
for my $arg (@ARGV) {
    if ($arg =~ /^-i(.+)$/) { $in = $1 }
    elsif ($arg =~ /^-o(.+)$/) { $out = $1 }
    else { push @options, $arg }
}
die "usage: perl minimalmarker1.04.pl -i<input.csv> -o<output.txt> [options]\n" unless defined $in && defined $out;

open(my $fh, '<', $in) or die "Can not read $in: $!\n";
my @rows;
while (my $line = <$fh>) {
    $line =~ s/[\r\n]+$//;
    push @rows, [split /,/, $line, -1] if $line =~ /\S/;
}
close $fh;
die "No data in $in\n" unless @rows;

my ($label, @markers) = @{shift @rows};
my @items = map { $_->[0] } @rows;

# Items still alike fall into groups; a marker separates the pairs of a group whose values differ.
my @groups = grep { @$_ > 1 } ([0 .. $#rows]);
my (@chosen, %used);
while (1) {
    my ($best, $bestCount) = (undef, 0);
    for my $m (0 .. $#markers) {
        next if $used{$m};
        my $count = 0;
        for my $group (@groups) {
            my %same;
            $same{value($_, $m)}++ for @$group;
            my $n = @$group;
            $count += $n * ($n - 1) / 2;
            $count -= $_ * ($_ - 1) / 2 for values %same;
        }
        ($best, $bestCount) = ($m, $count) if $count > $bestCount;
    }
    last unless defined $best;
    $used{$best} = 1;
    push @chosen, $markers[$best];
    @groups = map {
        my %split;
        push @{$split{value($_, $best)}}, $_ for @$_;
        grep { @$_ > 1 } values %split;
    } @groups;
}

open(my $oh, '>', $out) or die "Can not write $out: $!\n";
print $oh "Options: ", (@options ? "@options" : "none"), "\n";
print $oh "Items: ", scalar(@items), "\n";
print $oh "Markers: ", scalar(@chosen), "\n";
print $oh "$_\n" for @chosen;
print $oh "Not told apart:", (@groups ? "" : " none"), "\n";
print $oh join(" ", map { $items[$_] } sort { $a <=> $b } @$_), "\n" for sort { $a->[0] <=> $b->[0] } @groups;
close $oh;

sub value {
    my ($row, $m) = @_;
    my $v = $rows[$row][$m + 1];
    return defined $v ? $v : "";
}
